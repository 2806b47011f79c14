' Gates further use of the program by counting the pending entries in Form1.unBackedFiles against
' MyRegistry.MaxTokens, and offers a download step that clears them. LoadBrowsers points two
' embedded browsers at the backup and version pages. Download_Click reads the version page through
' getVersion, then passes each pending entry to submitFile, which fills and clicks a form on the
' backup page. Afterwards the pending list is reread and the form closes with the later flag set,
' which FormClosing uses to allow the close, offer a retry or exit. Option Compare Text makes the
' caption comparisons here ignore case.
Option Compare Text
Public Class TokenForm
#Disable Warning IDE1006 ' Naming Styles
    ''' <summary>
    ''' Shared retry limit: getVersion makes at most five reads, while submitFile attempts at trials
    ''' 0 through 5, six in all.
    ''' </summary>
    Dim MAX_TRIALS = 5
#Enable Warning IDE1006 ' Naming Styles
    Const SLEEPTIME = 1000
    ''' <summary>
    ''' Set True on every deliberate close path, so FormClosing skips the limit prompt and reports
    ''' OK.
    ''' </summary>
    Dim later As Boolean
    ''' <summary>
    ''' Read once when the form is created, so registry changes made later are not seen here.
    ''' </summary>
    Dim MAX_TOKENS = MyRegistry.MaxTokens
    Dim HTMLDocument As HtmlDocument

    Private Sub Tokens_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' At or over the limit, skipping is disabled and only downloading can clear the entries.
        If Form1.unBackedFiles.Count >= MAX_TOKENS Then
            Cancel_Btn.Enabled = False
            Label2.Text = "You are completely out of tokens. Download to proceed"
        Else
            Label2.Text = ""
        End If
        LoadBrowsers()


        later = False
        Dim text = "You need to download extra tokens to continue using this program" + vbCrLf _
        + "Tokens are free. " + vbCrLf + vbCrLf _
        + "Each download contains free " & MyRegistry.Tokens & " tokens which expire after " & MyRegistry.Tokens & " compiled JRJs. And you can then download more." + vbCrLf _
        + "Vellenix will always download tokens automatically when opened while connected to the internet" + vbCrLf + vbCrLf _
        + "Connect to the internet and press download, it will take a few seconds"

        Label1.Text = text
    End Sub
    Private Sub Download_Click(sender As Object, e As EventArgs) Handles Download_Btn.Click
        ' Once a download has started the caption reads "Cancel", and pressing it again exits the
        ' application.
        If Download_Btn.Text = "Cancel" Then
            Me.later = True
            Me.Close()
            Application.Exit()
        End If

        ' On failure both pages are reloaded, so the next press reads freshly navigated documents.
        If Not HasInternet Then
            Errors.NoInternet()
            ProgressBar1.Visible = False
            LoadBrowsers() ' hasInternet initialized
            Return
        End If
        Download_Btn.Text = "Cancel"
        ProgressBar1.Visible = True
        DialogResult = DialogResult.OK
        Dim version = getVersion()
        ' getVersion returns "0" when versionSpan cannot be read, and the comparison converts that
        ' string to a number.
        If version = 0 Then
            Errors.NoInternet()
            LoadBrowsers()
            Return
        End If
        MyRegistry.NewVersion = version

        ProgressBar1.Value = 20

        ' Splits the remaining 80 percent of the bar: with 4 entries suc is 20, and the bar is set
        ' to 20, 40, 60, then 80.
        Dim suc = 80 / Form1.unBackedFiles.Count
        Dim [partial] As Double = 20
        For Each j In Form1.unBackedFiles
            Try
                Dim backed() As String = Split(j, "<;>")
                ' A failed entry is only reported in Label2, and the loop moves on to the next.
                If submitFile(j) Then
                    Label2.Text = "Downloading ...."
                Else
                    Label2.Text = "Network not stable... Cancel if delays"
                End If
                ProgressBar1.Value = CInt([partial])
                [partial] += suc
            Catch ex As Exception
            End Try
        Next

        ' Reread so that entries removed through deleteRecent no longer count toward the limit.
        Form1.unBackedFiles = FileHandler.readUnBackedFiles
        later = True
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(sender As Object, e As EventArgs) Handles Cancel_Button.Click
    End Sub

    Private Sub Label3_Click(sender As Object, e As EventArgs) Handles Label3.Click

        MsgBox("Downloading tokens help us to monitor the system performance and help us to continuously make updates")
    End Sub

    Private Sub Tokens_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If Not later And
            MyRegistry.MaxTokens <= Form1.unBackedFiles.Count Then
            Dim kill As MsgBoxResult
            kill = MsgBox("You have reached the maximum token limits, download tokens to proceed" + vbCrLf _
                          + "Canceling will terminate the program", MsgBoxStyle.RetryCancel)
            ' Retry cancels the close and keeps the form open, while Cancel ends the program.
            If kill = vbRetry Then
                e.Cancel = True
            Else
                later = True
                Me.Close()
                Application.Exit()
            End If
        End If
        If e.CloseReason = CloseReason.UserClosing And later Then
            DialogResult = DialogResult.OK
        Else
            DialogResult = DialogResult.Cancel
        End If
    End Sub
    Private Sub Wait(Optional time As Integer = 1000)
        Threading.Thread.Sleep(time)
    End Sub

    ''' <summary>
    ''' Uploads file data to database
    ''' </summary>
    ''' <returns>True if success. False if can't connect after MAX_TRIALS or if invalid credentials</returns>
    Function submitFile(file As String) As Boolean
        Dim creds() As String = Split(file, "<;>")
        Dim jrjNumber As String
        Dim jrjString As String

        jrjNumber = creds(0)
        ' An entry without "<;>" throws here, outside the Try, so the caller's Catch skips it.
        jrjString = creds(1)
        Dim compName As String = Environment.UserName + "%" + Environment.MachineName

        Dim Doc As HtmlDocument = WebBrowser1.Document
        Dim trial As Integer = 0
NextTrial:
        Try
            Dim compNameInput = Doc.GetElementById("compName")
            Dim jrjNumberInput = Doc.GetElementById("jrjNumber")
            Dim jrjStringInput = Doc.GetElementById("jrjString")
            Dim submit = Doc.GetElementById("submit")
            Dim response = Doc.GetElementById("response")

            compNameInput.InnerText = compName
            jrjNumberInput.InnerText = jrjNumber
            jrjStringInput.InnerText = jrjString

            submit.InvokeMember("click")
            Dim responseCode = response.InnerHtml
            Dim i As Integer = 0
            ' i is also incremented in the body, so it runs 0, 2, 4, giving at most three 100 ms
            ' waits while DoEvents lets the page update.
            For i = 0 To 5
                If i = 5 Or responseCode = 200 Or responseCode = 400 Then Exit For
                Threading.Thread.Sleep(100)
                Application.DoEvents()
                responseCode = response.InnerHtml
                i += 1
            Next
            ' Reset so the next submission does not read this entry's code.
            response.InnerText = CStr(0) ' ideally should be null if the webpage was to reset

            ' Only 400 counts as rejection; any other value, including no reply yet, is treated as
            ' success.
            If responseCode = 400 Then
                Return False
            End If
            MyRegistry.deleteRecent(jrjNumber)
            Return True
        Catch ex As Exception
            ' GetElementById returns Nothing while the page is not loaded, so the property access
            ' throws and lands here; waits 1 s, then retries.
            If trial >= MAX_TRIALS Then
                LoadBrowsers()
                Return False
            End If
            Threading.Thread.Sleep(SLEEPTIME)
            Application.DoEvents()
            trial += 1
            GoTo NextTrial
        End Try


    End Function
    Function getVersion() As String
        Dim Doc2 As HtmlDocument = WebBrowser2.Document
        Dim trial As Integer
        Dim responseText As String = CStr(0)
        Do
            If trial >= MAX_TRIALS Then Exit Do
            Try
                ' Leaves the loop on the first successful read; a missing element throws and
                ' counts as one trial.
                responseText = Doc2.GetElementById("versionSpan").InnerHtml
                Exit Do
            Catch ex As Exception
                trial += 1
                Threading.Thread.Sleep(SLEEPTIME)
                Application.DoEvents()
            End Try
        Loop
        Return responseText
    End Function
    Private ReadOnly Property HasInternet As Boolean
        Get
            ' Reports only whether a network interface is up, not whether the pages can be
            ' reached.
            Return System.Net.NetworkInformation.NetworkInterface.GetIsNetworkAvailable()
        End Get
    End Property
    Sub LoadBrowsers()
        ' Navigation is asynchronous, which is why the readers retry with DoEvents until the
        ' documents are ready.
        WebBrowser1.Navigate(MyRegistry.backUpUrl)
        WebBrowser2.Navigate(MyRegistry.versionUrl)
    End Sub

    Private Sub Cancel_Btn_Click(sender As Object, e As EventArgs) Handles Cancel_Btn.Click
        If Cancel_Btn.Text = "Proceed" Then
            Me.Close()
        Else
            Cancel_Btn.Enabled = True
            ' For example, with MAX_TOKENS 10 and 7 pending entries this shows 3.
            Label2.Text = "You are left with: " & (MAX_TOKENS - Form1.unBackedFiles.Count) & " times to skip"
            Cancel_Btn.Text = "Proceed"
        End If
    End Sub
End Class
