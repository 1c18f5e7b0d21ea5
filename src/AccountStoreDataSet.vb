Imports System.Data.OleDb

''' <summary>
''' The account store's one table, Table1: the saved accounts (Custom1 the domain, Custom2 the auth
''' type "Plain" or "OAuth", Custom3 the folder list), all text.
''' </summary>
Public Class AccountStoreDataSet
    Inherits DataSet

    Public Sub New()
        Dim table As DataTable = Tables.Add("Table1")
        For Each column As String In {"AccName", "AccPass", "Popserver", "Popport", "EnableSSL", "EnableTLS", "Custom1", "Custom2", "Custom3"}
            table.Columns.Add(column)
        Next
    End Sub

    Public ReadOnly Property Table1 As DataTable
        Get
            Return Tables("Table1")
        End Get
    End Property
End Class

Namespace AccountStoreDataSetTableAdapters
    Public Class Table1TableAdapter
        Public Property ClearBeforeFill As Boolean = True

        ''' <summary>Reads every row of Table1 into the table; returns the number of rows read.</summary>
        Public Function Fill(ByVal table As DataTable) As Integer
            If ClearBeforeFill Then table.Clear()
            Dim count As Integer = 0
            Using conn As New OleDbConnection(My.Settings.AccountStoreConnectionString)
                conn.Open()
                Dim cmd As New OleDbCommand("SELECT AccName, AccPass, Popserver, Popport, EnableSSL, EnableTLS, Custom1, Custom2, Custom3 FROM Table1", conn)
                Dim dr As OleDbDataReader = cmd.ExecuteReader(CommandBehavior.Default)
                While dr.Read()
                    table.Rows.Add(Enumerable.Range(0, dr.FieldCount).Select(Function(i) dr(i)).ToArray())
                    count += 1
                End While
                dr.Close()
            End Using
            Return count
        End Function
    End Class
End Namespace
