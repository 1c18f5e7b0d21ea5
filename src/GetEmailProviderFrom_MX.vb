Imports System.Net
Imports DnsClient
Imports DnsClient.Protocol

Public Class GetEmailProviderFrom_MX
    ''' <summary>
    ''' The MX records of a domain, preferred first, from the DNS server of the DnsServer setting
    ''' ("address[:port]"), or from the system's resolver when the setting is empty.
    ''' </summary>
    Public Shared Function LookupMX(ByVal domain As String) As List(Of MxRecord)
        Dim server As String = My.Settings.Default.DnsServer
        Dim client As LookupClient
        If server = "" Then
            client = New LookupClient()
        Else
            Dim parts As String() = server.Split(":"c)
            client = New LookupClient(New LookupClientOptions(New NameServer(IPAddress.Parse(parts(0)), If(parts.Length > 1, CInt(parts(1)), 53))))
        End If
        Return client.Query(domain, QueryType.MX).Answers.MxRecords().OrderBy(Function(r) r.Preference).ToList()
    End Function

    ''' <summary>
    ''' The domain of the address's preferred MX host ("mx1.mail.example.org." gives
    ''' "example.org"), or "others" when the domain has no MX record.
    ''' </summary>
    Public Function returnproviderdomain(ByVal email As String) As String
        Dim records As List(Of MxRecord) = LookupMX(email.Split("@"c)(1))
        If records.Count = 0 Then Return "others"
        Dim labels As String() = records(0).Exchange.Value.TrimEnd("."c).ToLower().Split("."c)
        Return String.Join(".", labels.Skip(Math.Max(0, labels.Length - 2)))
    End Function
End Class
