''' <summary>The options of Start Task; Form1 reads them after the dialog closes.</summary>
Public Class CollectParameters
End Class
