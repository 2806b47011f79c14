' Start screen of the application, built around a list of recent files and a list of files not yet
' backed up. On load it shows an update panel when the registry reports a newer version, and
' writes first-run settings. It loads the pending files, shows the token dialog if there are too
' many, opens any file passed on the command line, wires labels and pictures to click helpers, and
' adds one entry per recent file to a searchable panel. Closing is intercepted so that, with a
' network and enough pending files, the form hides to the tray and submits them before exiting.
' Option Compare Text makes = and <> between strings here ignore case.
Option Compare Text

Imports System.IO

Public Class Form1
    ''' <summary>
    ''' Opened in the browser by the three control clicks, after which the form closes.
    ''' </summary>
    Private Const CONTROL_LINK As String = "https://goo.gl/maps/mjU24rfdEBrRmjR87?g_st=aw"
    Dim isSearchSelected As Boolean
    Dim isBackingUp As Boolean
    ''' <summary>
    ''' Placeholder for the search box: the focus handlers swap it with an empty string, and
    ''' TextChanged treats it as no filter.
    ''' </summary>
    Dim searchTextBoxInit As String = "Looking for something?"
    ''' <summary>
    ''' Each helper is paired in Form1_Load with a label or picture through MyButton.
    ''' </summary>
    Private btnNewJRJ As New btnClickLogic
    Private btnOpenJRJ As New btnClickLogic
    Private btnBackup As New btnClickLogic
    Private btnNewJRJPic As New btnClickLogic
    Private btnOpenJRJPic As New btnClickLogic
    Private btnBackupPic As New btnClickLogic
    Private btnDownload1 As New btnClickLogic
    Private btnDownload2 As New btnClickLogic
    Private btnDownload3 As New btnClickLogic
    Private btnControl1 As New btnClickLogic
    Private btnControl2 As New btnClickLogic
    Private btnControl3 As New btnClickLogic

    Private i As Integer
    Dim recentFilesArray() As String
    Dim recentFilesArrayList As New ArrayList
    Dim lineArray() As String
    ''' <summary>
    ''' Filled at load and reloaded after the backup pass; its count decides both the token dialog
    ''' and whether closing starts a backup.
    ''' </summary>
    Public unBackedFiles As New ArrayList
    Dim VelleNixTempPath = Application.StartupPath + "\VelleNix.xlsm"


    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' The panel appears only when NewVersion is strictly greater; equal versions hide it.
        If MyRegistry.NewVersion > MyRegistry.CurrentVersion Then
            VersionPanel.Visible = True
        Else
            VersionPanel.Visible = False
        End If

        ' Clearing FirstRun after writing the settings means later loads skip this step.
        If MyRegistry.FirstRun Then
            MyRegistry.writeFirstRunRegSettings()
            MyRegistry.FirstRun = False
        End If
        MyRegistry.RegisterTrust()

        unBackedFiles = FileHandler.readUnBackedFiles

        ' Shown modally when pending files exceed the tokens: 4 pending with 3 tokens shows it,
        ' while 3 with 3 does not.
        If unBackedFiles.Count > MyRegistry.Tokens Then
            TokenForm.ShowDialog()
        End If

        If (My.Application.CommandLineArgs.Count > 0) Then
            FileHandler.runFileHandler("OPEN", My.Application.CommandLineArgs(0))
            Me.Close()
        End If

        btnNewJRJ.MyButton = lblNewJRJ
        btnOpenJRJ.MyButton = lblOpenJRJ
        btnNewJRJPic.MyButton = picNewJRJ
        btnOpenJRJPic.MyButton = picOpenJRJ
        btnDownload1.MyButton = picDownLoad
        btnDownload2.MyButton = labelDownload
        btnDownload3.MyButton = label2Download

        btnControl1.MyButton = picControl
        btnControl2.MyButton = labelControl
        btnControl3.MyButton = label2Control
        ' Runs before the list is filled, so pnlSearch.Width already matches the form when each
        ' entry copies it.
        ResizeWindow()

        'Populate Recent Files List
        Dim i As Integer = 1
        Dim recentFileSource As New RecentFiles
        Dim recentFiles As List(Of RecentFiles) = recentFileSource.getRecentFiles

        For Each recentFile As RecentFiles In recentFiles
            Dim btnRecentFiles As New btnRecentFiles
            Dim btnOpenFile As New btnClickLogic
            Dim btnOpenProjName As New btnClickLogic
            Dim btnOpenPath As New btnClickLogic
            Dim btnOpenDateModified As New btnClickLogic

            With btnRecentFiles
                .lbProjName.Text = recentFile.ProjectName
                ' A missing file still gets an entry; only its path turns red.
                If Not File.Exists(recentFile.filePath) Then
                    .lbPath.ForeColor = Color.Red
                End If

                .lbPath.Text = recentFile.filePath
                .lbDate.Text = recentFile.dateModified
                ' Entries are named Recentbtn1, Recentbtn2 and so on, from the local counter that
                ' starts at 1.
                .Name = "Recentbtn" & i

                .Width = pnlSearch.Width

                .Tag = recentFile.filePath
            End With
            ' All four parts of an entry are wired through MyButton2, so a click on any of them
            ' reaches btnClickLogic.
            btnOpenFile.MyButton2 = btnRecentFiles.PictureBox1
            btnOpenProjName.MyButton2 = btnRecentFiles.lbProjName
            btnOpenPath.MyButton2 = btnRecentFiles.lbPath
            btnOpenDateModified.MyButton2 = btnRecentFiles.lbDate

            FlowLayoutPanel1.Controls.Add(btnRecentFiles)
            i += 1
        Next


    End Sub

    ''' <summary>
    ''' Sizes follow the form width: at 1000 both flow panels are 460 wide, the second starts at
    ''' 500, pnlNewJRJ is 437, and pnlSearch and each entry are 435.
    ''' </summary>
    Private Sub ResizeWindow()

        FlowLayoutPanel1.Width = Me.Width * 0.46
        FlowLayoutPanel2.Width = Me.Width * 0.46
        FlowLayoutPanel2.Left = Me.Width * 0.5
        pnlNewJRJ.Width = FlowLayoutPanel1.Width * 0.95
        pnlSearch.Width = FlowLayoutPanel1.Width - 25

        ' Runs on every resize, so existing recent-file entries keep pace with the panel.
        For Each ctrl As Control In FlowLayoutPanel1.Controls
            ctrl.Width = FlowLayoutPanel1.Width - 25
        Next

    End Sub

    Private Sub Form1_Resize(sender As Object, e As EventArgs) Handles Me.Resize

        ResizeWindow()


    End Sub

    Private Sub TxtBoxSearch_GotFocus(sender As Object, e As EventArgs) Handles TxtBoxSearch.GotFocus
        If TxtBoxSearch.Text = searchTextBoxInit Then
            TxtBoxSearch.Text = ""
        End If
    End Sub

    Private Sub TxtBoxSearch_LostFocus(sender As Object, e As EventArgs) Handles TxtBoxSearch.LostFocus
        If TxtBoxSearch.Text = "" Then
            TxtBoxSearch.Text = searchTextBoxInit
        End If
    End Sub

    Private Sub lblOpenJRJ_Click(sender As Object, e As EventArgs) Handles lblOpenJRJ.Click, picOpenJRJ.Click

        ' Clearing the name first means a cancelled dialog leaves it empty, and no earlier choice
        ' is reopened.
        FileBrowser.FileName = ""
        FileBrowser.ShowDialog()
        If FileBrowser.FileName <> "" Then
            FileHandler.runFileHandler("OPEN", FileBrowser.FileName)
        End If

    End Sub


    ''' <summary>
    ''' Empty text or the placeholder shows every entry. Otherwise an entry stays visible when the
    ''' term occurs, ignoring case, in its project name or path; "rep" keeps "Report.xlsm". The loop
    ''' casts every control to btnRecentFiles, so the panel must hold only those.
    ''' </summary>
    Private Sub TxtBoxSearch_TextChanged(sender As Object, e As EventArgs) Handles TxtBoxSearch.TextChanged
        Dim btnX As btnRecentFiles
        Dim term As String = TxtBoxSearch.Text

        If TxtBoxSearch.Text = "" OrElse term = searchTextBoxInit Then
            For Each btnX In FlowLayoutPanel1.Controls
                btnX.Visible = True
            Next
        Else
            For Each btnX In FlowLayoutPanel1.Controls

                If btnX.lbProjName.Text.IndexOf(term, 0, StringComparison.OrdinalIgnoreCase) > -1 _
               OrElse btnX.lbPath.Text.IndexOf(term, 0, StringComparison.OrdinalIgnoreCase) > -1 Then

                    btnX.Visible = True
                Else
                    btnX.Visible = False

                End If

            Next
        End If
    End Sub

    Private Function HasInternet() As Boolean

        ' Reports whether any network interface is up, which is not the same as reaching a server.
        Return System.Net.NetworkInformation.NetworkInterface.GetIsNetworkAvailable()

    End Function

    Private Sub NotifyIcon1_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles NotifyIcon1.DoubleClick
        Me.Show()
    End Sub

    Private Sub lblNewJRJ_Click(sender As Object, e As EventArgs) Handles lblNewJRJ.Click, picNewJRJ.Click
        FileHandler.OpenExlVellenix()
    End Sub

    Private Sub BackgroundFileBackUp()
        ' The form is hidden and the tray icon gets an Exit item so the user can still quit during
        ' uploads. isBackingUp lets the closes made from here on go through.
        isBackingUp = True
        Me.Hide()

        ' Create the ToolStripMenuItem.
        Dim menuItem As New ToolStripMenuItem("Exit", Nothing,
                                              AddressOf ExitApplication)
        Dim userName As String = My.User.Name
        ContextMenuStrip1.Items.Add(menuItem)

        NotifyIcon1.ContextMenuStrip = ContextMenuStrip1
        NotifyIcon1.Visible = True

        Dim newVersionString As String = TokenForm.getVersion
        If newVersionString <> 0 Then
            MyRegistry.NewVersion = newVersionString
        End If

        ' Each pending item is sent through TokenForm.submitFile, and exceptions are swallowed so
        ' that one failure does not stop the rest.
        For Each item In unBackedFiles

            Try
                Dim recentFile() As String = Split(item, "<;>", -1, CompareMethod.Text)
                Dim value = TokenForm.submitFile(item)
            Catch ex As Exception

            End Try

        Next

        ' Reloaded so that unBackedFiles holds only what is still pending.
        unBackedFiles = FileHandler.readUnBackedFiles
        ' The close made here raises Closing again, and because isBackingUp is set it is not
        ' cancelled a second time.
        ExitApplication()
    End Sub

    Private Sub ExitApplication()
        ' Me.Close runs the Closing handler before Application.Exit ends the message loop.
        Me.Close()
        Application.Exit()
    End Sub

    Private Sub Form1_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing

        ' Closing is cancelled while backups run; more than five pending files and a network are
        ' both needed to start them, once.
        If HasInternet() And unBackedFiles.Count > 5 And Not isBackingUp Then
            BackgroundFileBackUp()
            e.Cancel = True
        End If

    End Sub

    Private Sub picDownLoad_Click(sender As Object, e As EventArgs) Handles labelDownload.Click, picDownLoad.Click, label2Download.Click

        ' Closing after opening the page can itself start the background backup in Form1_Closing.
        Process.Start(MyRegistry.versionUrl)
        Me.Close()
    End Sub

    Private Sub picControl_Click(sender As Object, e As EventArgs) Handles labelControl.Click, picControl.Click, label2Control.Click

        Process.Start(CONTROL_LINK)
        Me.Close()
    End Sub
End Class
