' Pulls email addresses out of an Excel workbook, a text or CSV file, or a string of text, and
' passes them to listeners in batches. Each entry method first fills the shared uniqueemails array
' with regular expression matches. It then walks that array, optionally keeping only addresses
' that pass an MX check, and appends each accepted address as one index-aligned row across six
' lists in emailtypeclass. Every 100 addresses the current batch is raised through ProgressUpdated
' with a message and a percentage, and clearemailtypeclass starts a new batch; a final raise hands
' over the remainder. Cancellation is checked for each row or line and for each address.
Imports ExcelDataReader
Imports System.IO
Imports System.Text.RegularExpressions
Imports TypeClass
Imports System.Threading
Imports DevExpress.XtraEditors
Imports DevExpress.XtraTreeList
Imports Chilkat

Public Class ExtractFromExcelAsync
    ''' <summary>
    ''' Current batch, held as six parallel lists where position k in every list describes the same
    ''' address. clearemailtypeclass must run before the first Add, since it is what creates the
    ''' lists.
    ''' </summary>
    Dim emailtypeclass As emaildata = Nothing
    ''' <summary>
    ''' Addresses found in the current run. With Unique set, Append skips duplicates, so each
    ''' address is checked and reported once per run.
    ''' </summary>
    Dim uniqueemails As New Chilkat.StringArray
    Public Event ProgressUpdated As Action(Of TypeClass.emaildata)
    Public Event ProgressMessage As Action(Of String)
    Public Event ProgressPercent As Action(Of Double)

    Public Sub ExtractFromExcel(filename As String, safefilename As String, cancellationToken As CancellationToken)

        uniqueemails.Clear()
        uniqueemails.Unique = True
        RaiseEvent ProgressMessage("Extracting emails from Excel File.")
        Using stream = File.Open(filename, FileMode.Open, FileAccess.Read)
            Using reader = ExcelReaderFactory.CreateReader(stream)
                ' The outer loop moves through each sheet via NextResult, and the inner loop reads
                ' that sheet's rows.
                Do
                    Do While reader.Read()
                        ' Exit Sub still leaves both Using blocks, so the file is closed, but no
                        ' completion message or 100 percent event is raised.
                        If cancellationToken.IsCancellationRequested Then Exit Sub
                        For i As Integer = 0 To reader.FieldCount - 1
                            ' Date and boolean cells are skipped up front, and only cells whose
                            ' type is String are scanned for addresses.
                            If Not reader.GetFieldType(i) Is GetType(DateTime) Then
                                If Not reader.GetFieldType(i) Is GetType(Boolean) Then
                                    ' The = vbNullString comparison treats Nothing and empty text
                                    ' alike, so blank text cells are never passed to the regular
                                    ' expression.
                                    If reader.GetFieldType(i) Is GetType(String) AndAlso Not reader.GetString(i) = vbNullString Then
                                        Dim matches As MatchCollection
                                        matches = ExtractEmailFromEmailBody.Extractregularexpression(reader.GetString(i))
                                        For Each match As Match In matches
                                            uniqueemails.Append(match.Value)
                                        Next match
                                    End If
                                End If
                            End If
                        Next
                    Loop
                Loop While reader.NextResult()
            End Using
        End Using

        RaiseEvent ProgressMessage("Email extraction from Excel File completed. " & uniqueemails.Count & "emails found.")

        ' Starts a fresh batch after scanning, where the two text methods do it before scanning;
        ' either way the batch is empty before the first address is added.
        clearemailtypeclass()
        ' The MX option is read once per run from the form's check box, so changing it mid-run has
        ' no effect.
        Dim checkmx As Boolean = EnableMXForm.CheckEdit1.Checked
        Dim added As Integer = 0

        For i As Integer = 0 To uniqueemails.Count - 1
            If cancellationToken.IsCancellationRequested Then
                Exit Sub
            End If
            
            ' Flushes before address i is added. At i = 0 the raised batch is empty. At i = 100,
            ' with MX checking off, it holds addresses 0 to 99. With 250 addresses, flushes happen
            ' at 0, 100 and 200 and report 0, 40 and 80 percent.
            If i Mod 100 = 0 Then  ' every 100 addressed added
                added = i
                RaiseEvent ProgressUpdated(emailtypeclass)
                RaiseEvent ProgressMessage("Added " & added & " emails.")
                ' VB's / performs floating-point division, so 100 * 100 / 300 gives 33.33… rather
                ' than a truncated value.
                RaiseEvent ProgressPercent(added * 100 / uniqueemails.Count)
                clearemailtypeclass()
            End If
            If checkmx = True Then
                ' A new VerifyMX is created for each address. An address that fails HasValidMX
                ' adds no row to any list.
                Dim mxf As New VerifyMX
                Dim ismxvalid = mxf.HasValidMX(uniqueemails.GetString(i))
                If ismxvalid = True Then
                    ' Each accepted address appends exactly one entry to all six lists, which
                    ' keeps them the same length. Rows from files get an empty sender name and
                    ' fixed placeholder text for subject and account.
                    emailtypeclass.emailid.Add(uniqueemails.GetString(i))
                        ' For From Text and Excel File
                        emailtypeclass.emailname.Add("")
                        ' - For File From Text and Excel File
                        emailtypeclass.subject.Add("From file")
                        ' For File From Text and Excel File
                        emailtypeclass.mailboxname.Add(safefilename)
                        ' For From Text and Excel File
                        emailtypeclass.emailaccount.Add("From file")
                        ' For From Text and Excel File
                        emailtypeclass.emaildatetime.Add(Now)



                End If
            Else
                ' Without MX checking, every unique address becomes a row.
                emailtypeclass.emailid.Add(uniqueemails.GetString(i))
                    'For From Text and Excel File
                    emailtypeclass.emailname.Add("")
                    emailtypeclass.subject.Add("From file")
                    emailtypeclass.mailboxname.Add(safefilename)
                    emailtypeclass.emailaccount.Add("From file")
                    emailtypeclass.emaildatetime.Add(Now)


            End If
        Next
        ' Hands over the last, possibly partial batch. It is not cleared here, so it stays held
        ' until the next run calls clearemailtypeclass.
        RaiseEvent ProgressUpdated(emailtypeclass)
        ' With the MX check off and 250 addresses, added is 200 and the last batch holds 50, so this
        ' reports 250.
        RaiseEvent ProgressMessage("Added " & added + emailtypeclass.emailaccount.Count & " emails.")
        RaiseEvent ProgressPercent(100)


    End Sub
    ''' <summary>
    ''' Assigns new lists instead of clearing the old ones, so lists already handed out through
    ''' ProgressUpdated keep their contents. The Clear calls that follow act on the new, already
    ''' empty lists.
    ''' </summary>
    Sub clearemailtypeclass()

        emailtypeclass.emailid = New ArrayList
        emailtypeclass.emailname = New ArrayList
        emailtypeclass.emailaccount = New ArrayList
        emailtypeclass.subject = New ArrayList
        emailtypeclass.mailboxname = New ArrayList
        emailtypeclass.emaildatetime = New ArrayList

        emailtypeclass.emailid.Clear()
        emailtypeclass.emailname.Clear()
        emailtypeclass.emailaccount.Clear()
        emailtypeclass.subject.Clear()
        emailtypeclass.mailboxname.Clear()
        emailtypeclass.emaildatetime.Clear()
    End Sub
    ''' <summary>
    ''' Same two-phase flow as ExtractFromExcel, but the file is read as plain lines of text and
    ''' every line is scanned.
    ''' </summary>
    Sub ExtractFromTextCSV(filename As String, safefilename As String, cancellationToken As CancellationToken)

        clearemailtypeclass()

        ' uniqueemails is a field shared by all three methods, so each run must empty it first.
        uniqueemails.Clear()
        Dim str As New Chilkat.StringArray
        uniqueemails.Unique = True
        RaiseEvent ProgressMessage("Extracting emails from File.")
        ' LoadFromFile fills str with one entry per line of the file.
        str.LoadFromFile(filename)
        For i As Integer = 0 To str.Length - 1 Step 1
            If cancellationToken.IsCancellationRequested Then Exit Sub
            Dim matches As MatchCollection
        
            matches = ExtractEmailFromEmailBody.Extractregularexpression(str.GetString(i))
            For Each match As Match In matches
                uniqueemails.Append(match.Value)
            Next match

        Next
        ' As in ExtractFromExcel, the MX choice is fixed for the whole run.
        Dim checkmx As Boolean = EnableMXForm.CheckEdit1.Checked
        Dim added As Integer = 0
        For i As Integer = 0 To uniqueemails.Count - 1
            If cancellationToken.IsCancellationRequested Then
                Exit Sub
            End If

            ' Batching and progress reporting match ExtractFromExcel step for step, so a change to
            ' one method's batching should be made in all three.
            If i Mod 100 = 0 Then  ' every 100 addressed added
                added = i
                RaiseEvent ProgressUpdated(emailtypeclass)
                RaiseEvent ProgressMessage("Added " & added & " emails.")
                RaiseEvent ProgressPercent(added * 100 / uniqueemails.Count)
                clearemailtypeclass()
            End If
            If checkmx = True Then
                Dim mxf As New VerifyMX
                Dim ismxvalid = mxf.HasValidMX(uniqueemails.GetString(i))
                If ismxvalid = True Then
                    emailtypeclass.emailid.Add(uniqueemails.GetString(i))
                    ' For From Text and Excel File
                    emailtypeclass.emailname.Add("")
                    ' - For File From Text and Excel File
                    emailtypeclass.subject.Add("From file")
                    ' For File From Text and Excel File
                    emailtypeclass.mailboxname.Add(safefilename)
                    ' For From Text and Excel File
                    emailtypeclass.emailaccount.Add("From file")
                    ' For From Text and Excel File
                    emailtypeclass.emaildatetime.Add(Now)



                End If
            Else
                ' With MX checking off, every unique address found in the file becomes a row.
                emailtypeclass.emailid.Add(uniqueemails.GetString(i))
                'For From Text and Excel File
                emailtypeclass.emailname.Add("")
                emailtypeclass.subject.Add("From file")
                emailtypeclass.mailboxname.Add(safefilename)
                emailtypeclass.emailaccount.Add("From file")
                emailtypeclass.emaildatetime.Add(Now)


            End If
        Next

        ' Remaining addresses since the last flush are raised here; cancellation before this point
        ' means listeners never see them.
        RaiseEvent ProgressUpdated(emailtypeclass)
        RaiseEvent ProgressMessage("Added " & added + emailtypeclass.emailaccount.Count & " emails.")
        RaiseEvent ProgressPercent(100)


    End Sub
    ''' <summary>
    ''' Scans text already held in memory rather than a file. safefilename is used only as the
    ''' mailbox name on each row.
    ''' </summary>
    Sub ExtractFromTextOnly(filecontent As String, safefilename As String, cancellationToken As CancellationToken)

        clearemailtypeclass()

        uniqueemails.Clear()
        Dim str As New Chilkat.StringArray
        uniqueemails.Unique = True
     
        ' LoadFromText splits filecontent into lines, one entry per line, which the loop below
        ' scans one at a time.
        str.LoadFromText(filecontent)
    
        For i As Integer = 0 To str.Length - 1 Step 1
            ' Cancellation during scanning returns before any batch is raised.
            If cancellationToken.IsCancellationRequested Then Exit Sub
            Dim matches As MatchCollection
            
            matches = ExtractEmailFromEmailBody.Extractregularexpression(str.GetString(i))
            For Each match As Match In matches
                uniqueemails.Append(match.Value)
            Next match

        Next
        Dim checkmx As Boolean = EnableMXForm.CheckEdit1.Checked
        Dim added As Integer = 0
        For i As Integer = 0 To uniqueemails.Count - 1
            If cancellationToken.IsCancellationRequested Then
                Exit Sub
            End If
            
            ' Same flush rule as the other methods: the batch built so far is raised, then
            ' replaced, before address i is considered.
            If i Mod 100 = 0 Then  ' every 100 addressed added
                added = i
                RaiseEvent ProgressUpdated(emailtypeclass)
                RaiseEvent ProgressMessage("Added " & added & " emails.")
                RaiseEvent ProgressPercent(added * 100 / uniqueemails.Count)
                clearemailtypeclass()
                ' Includes updating progress bar.
            End If
            If checkmx = True Then
                Dim mxf As New VerifyMX
                Dim ismxvalid = mxf.HasValidMX(uniqueemails.GetString(i))
                If ismxvalid = True Then
                    emailtypeclass.emailid.Add(uniqueemails.GetString(i))
                    ' For From Text and Excel File
                    emailtypeclass.emailname.Add("")
                    ' - For File From Text and Excel File
                    emailtypeclass.subject.Add("From file")
                    ' For File From Text and Excel File
                    emailtypeclass.mailboxname.Add(safefilename)
                    ' For From Text and Excel File
                    emailtypeclass.emailaccount.Add("From file")
                    ' For From Text and Excel File
                    emailtypeclass.emaildatetime.Add(Now)



                End If
            Else
                ' Without MX checking, every unique address is accepted.
                emailtypeclass.emailid.Add(uniqueemails.GetString(i))
                'For From Text and Excel File
                emailtypeclass.emailname.Add("")
                emailtypeclass.subject.Add("From file")
                emailtypeclass.mailboxname.Add(safefilename)
                emailtypeclass.emailaccount.Add("From file")
                emailtypeclass.emaildatetime.Add(Now)


            End If
        Next
        ' Final partial batch; with fewer than 100 unique addresses, this is the only non-empty
        ' batch raised.
        RaiseEvent ProgressUpdated(emailtypeclass)
        RaiseEvent ProgressMessage("Added " & added + emailtypeclass.emailaccount.Count & " emails.")
        ' Reached only when neither loop was cancelled.
        RaiseEvent ProgressPercent(100)


    End Sub

End Class
