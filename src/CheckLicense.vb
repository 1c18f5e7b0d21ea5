Imports System.Net

''' <summary>
''' The licence check: a key counts only when the licence server, at the address in the
''' LicenceServer setting, confirms it.
''' </summary>
Public Class CheckLicense
    ''' <summary>True when the last request reached the licence server and it answered.</summary>
    Public Shared httpsuccess As Boolean

    ''' <summary>True only for a stored key that the licence server confirms.</summary>
    Public Shared Function Checklicense() As Boolean
        Dim appsettings As New My.Settings
        Return appsettings.lickey <> "" AndAlso checklicensevalidity(appsettings.lickey, appsettings.mainllkey)
    End Function

    Public Shared Function checklicensevalidity(ByVal lickey As String, ByVal mainkey As String) As Boolean
        httpsuccess = False
        Try
            Using client As New WebClient
                client.QueryString.Add("key", lickey)
                client.QueryString.Add("main", mainkey)
                Dim answer As String = client.DownloadString(My.Settings.Default.LicenceServer)
                httpsuccess = True
                Return answer.Trim() = "VALID"
            End Using
        Catch ex As WebException
            ' A server that answers with an error status has still answered.
            httpsuccess = ex.Response IsNot Nothing
            Return False
        End Try
    End Function
End Class
