' Stand-in for Chilkat's StringArray (no registry serves Chilkat here): a list of strings that can
' drop repeats and load one string a line. Written from the callers.
Imports System.IO

Namespace Chilkat
    Public Class StringArray
        Private ReadOnly items As New List(Of String)
        Private ReadOnly held As New HashSet(Of String)(StringComparer.Ordinal)
        ''' <summary>When True, Append drops a string already held (exact match).</summary>
        Public Property Unique As Boolean

        Public Sub Clear()
            items.Clear()
            held.Clear()
        End Sub

        Public Sub Append(s As String)
            If held.Add(s) OrElse Not Unique Then items.Add(s)
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return items.Count
            End Get
        End Property

        Public ReadOnly Property Length As Integer
            Get
                Return items.Count
            End Get
        End Property

        Public Function GetString(index As Integer) As String
            Return items(index)
        End Function

        Public Sub LoadFromFile(path As String)
            LoadFromText(File.ReadAllText(path))
        End Sub

        ''' <summary>Appends each line (CRLF or LF); a final line break adds no empty string.</summary>
        Public Sub LoadFromText(text As String)
            Dim lines = text.Replace(vbCrLf, vbLf).Split(ControlChars.Lf)
            Dim last = If(lines(lines.Length - 1) = "", lines.Length - 2, lines.Length - 1)
            For i = 0 To last
                Append(lines(i))
            Next
        End Sub
    End Class
End Namespace
