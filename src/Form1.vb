' Partial ribbon form that holds state only: a cancellation source, integer counters, Boolean
' option flags, and tree list columns plus a bar button declared WithEvents so that Handles
' clauses can bind to their events.
Imports System
Imports System.Drawing.Drawing2D
Imports DevExpress.XtraEditors
Imports System.ComponentModel
Imports System.Threading

Partial Public Class Form1
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

    ''' <summary>
    ''' Nothing until assigned, so it must be created before its token is used.
    ''' </summary>
    Dim cancellationTokenSource As CancellationTokenSource
    Dim current1 As Integer
    ''' <summary>
    ''' Integer fields start at zero.
    ''' </summary>
    Dim totaltobedone As Integer
    Dim progressdone As Integer
    Dim oldvalue1 As Integer
    Dim completed1 As Boolean
    ''' <summary>
    ''' One Dim declares all three flags as Boolean, and each starts False.
    ''' </summary>
    Dim processemailbody, donotmarkasread, processattachment As Boolean
    Dim anotherlistenabled As Boolean

    Private components As System.ComponentModel.IContainer

    Friend WithEvents Count As DevExpress.XtraTreeList.Columns.TreeListColumn
    Friend WithEvents Done As DevExpress.XtraTreeList.Columns.TreeListColumn
    Friend WithEvents Type As DevExpress.XtraTreeList.Columns.TreeListColumn
    Friend WithEvents Folders As DevExpress.XtraTreeList.Columns.TreeListColumn
    Friend WithEvents AuthType As DevExpress.XtraTreeList.Columns.TreeListColumn
    Friend WithEvents TreeListColumn7 As DevExpress.XtraTreeList.Columns.TreeListColumn
    Friend WithEvents TreeListColumn8 As DevExpress.XtraTreeList.Columns.TreeListColumn
    Friend WithEvents BarButtonItem45 As DevExpress.XtraBars.BarButtonItem
End Class
