Imports System.IO
Imports Microsoft.Win32
Imports VelleNix

''' <summary>
''' Each test runs against a cleared HKCU\Software\VelleNix and its own temporary folder. Dispose
''' closes every open form, clears the registry again and deletes the folder, so no test sees
''' another test's recent files, backups or settings.
''' </summary>
Public Class VelleNixTests
    Implements IDisposable

    ''' <summary>
    ''' A new random name is picked per test, since xUnit builds one instance for each test.
    ''' </summary>
    Private ReadOnly folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())

    Public Sub New()
        Directory.CreateDirectory(folder)
        ClearRegistry()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The forms are copied first because disposing a form removes it from
        ' Application.OpenForms while that collection is being walked.
        For Each form As Form In New ArrayList(Application.OpenForms)
            form.Dispose()
        Next
        ClearRegistry()
        Directory.Delete(folder, True)
    End Sub

    ''' <summary>
    ''' Leaves the settings as a first start does.
    ''' </summary>
    Private Sub AfterFirstRun()
        ' Writes what a first start writes, then clears FirstRun, as FirstStartWritesTheSettings
        ' shows a start does.
        MyRegistry.writeFirstRunRegSettings()
        MyRegistry.FirstRun = False
    End Sub

    ''' <summary>
    ''' Adds a recent file as the workbook records it, and returns its path.
    ''' </summary>
    Private Function AddRecent(name As String, modified As String, Optional exists As Boolean = True) As String
        ' The file is created empty unless exists is False, which registers a path missing on
        ' disk.
        Dim file = Path.Combine(folder, name & ".jrj")
        If exists Then IO.File.WriteAllText(file, "")
        ' The value name is the path with each backslash replaced by %, and the data is
        ' modified<>name, e.g. "2024-03-01 09:00<>Plot 89".
        Registry.CurrentUser.CreateSubKey("Software\VelleNix\RecentFiles\").SetValue(file.Replace("\", "%"), modified & "<>" & name)
        Return file
    End Function

    Private Sub AddBackUps(count As Integer)
        For i = 1 To count
            ' Values are named JRJ-1 to JRJ-count, each holding its own record, e.g. JRJ-2 holds
            ' "JRJNO:JRJ-2<->".
            Registry.CurrentUser.CreateSubKey("Software\VelleNix\BackUp").SetValue("JRJ-" & i, "JRJNO:JRJ-" & i & "<->")
        Next
    End Sub

    Private Function Rows(form As Form1) As List(Of btnRecentFiles)
        ' Cast throws if the panel holds any control that is not a btnRecentFiles.
        Return form.FlowLayoutPanel1.Controls.Cast(Of btnRecentFiles).ToList()
    End Function

    <Fact>
    Public Sub FirstStartWritesTheSettings()
        ' The registry was just cleared, so this start is a first start.
        Dim form = StartVelleNix()

        Assert.True(form.Visible)
        Assert.Equal(20, MyRegistry.Tokens)
        Assert.Equal(30, MyRegistry.MaxTokens)
        Assert.False(MyRegistry.FirstRun)
    End Sub

    <Fact>
    Public Sub StartShowsTheUpdateAndTrustsTheStartupFolder()
        AfterFirstRun()
        ' NewVersion 3 shows the update panel, and NewVersion 2 at the end hides it. Only Office
        ' 16.0 exists, so the trusted location must go under 16.0 while 15.0 stays absent.
        MyRegistry.NewVersion = "3"
        Registry.CurrentUser.CreateSubKey("Software\Microsoft\Office\16.0")
        Registry.CurrentUser.DeleteSubKeyTree("Software\Microsoft\Office\15.0", False)

        Dim form = StartVelleNix()

        Assert.True(form.VersionPanel.Visible)
        Dim trust = Registry.CurrentUser.OpenSubKey("Software\Microsoft\Office\16.0\Excel\Security\Trusted Locations\VelleNix")
        ' path is the startup folder with a trailing backslash, and AllowSubFolders is read back
        ' as the integer 1.
        Assert.Equal(Application.StartupPath & "\", trust.GetValue("path"))
        Assert.Equal("2", trust.GetValue("Description"))
        Assert.Equal(1, trust.GetValue("AllowSubFolders"))
        Assert.Null(Registry.CurrentUser.OpenSubKey("Software\Microsoft\Office\15.0"))
        ' ClearRegistry touches only VelleNix keys, so the Office key made for this test is
        ' removed here.
        Registry.CurrentUser.DeleteSubKeyTree("Software\Microsoft\Office\16.0")

        ' Disposing Form1 makes My.Forms hand out a new one on the next start.
        form.Dispose()
        MyRegistry.NewVersion = "2"
        Assert.False(StartVelleNix().VersionPanel.Visible)
    End Sub

    <Fact>
    Public Sub RecentFilesShowNewestFirstAndForgetMissingOnes()
        ' The modified times are written out of order, and the newest existing file must come
        ' first.
        Dim older = AddRecent("Plot 89", "2024-03-01 09:00")
        Dim newer = AddRecent("Block 110", "2024-03-05 17:30")
        ' This file is registered but never created, so the start must leave it out of the rows
        ' and the registry.
        Dim gone = AddRecent("Gone", "2024-03-09 08:00", exists:=False)

        Dim rows = Me.Rows(StartVelleNix())

        Assert.Equal({"Block 110", "Plot 89"}, rows.Select(Function(row) row.lbProjName.Text))
        Assert.Equal({newer, older}, rows.Select(Function(row) row.lbPath.Text))
        ' The date label must parse back to the stored modified time.
        Assert.Equal(#3/5/2024 5:30:00 PM#, CDate(rows(0).lbDate.Text))
        Assert.DoesNotContain(gone, Registry.CurrentUser.CreateSubKey("Software\VelleNix\RecentFiles\").GetValueNames)
    End Sub

    <Fact>
    Public Sub SearchFiltersRowsByNameOrPath()
        AddRecent("Plot 89", "2024-03-01 09:00")
        AddRecent("Block 110", "2024-03-05 17:30")
        Dim form = StartVelleNix()
        ' Re-evaluated at each call, listing the visible rows in panel order.
        Dim visible = Function() Rows(form).Where(Function(row) row.Visible).Select(Function(row) row.lbProjName.Text)

        ' Matching ignores case: PLOT finds Plot 89, and the folder name in capitals matches both
        ' paths.
        form.TxtBoxSearch.Text = "PLOT"
        Assert.Equal({"Plot 89"}, visible())
        form.TxtBoxSearch.Text = Path.GetFileName(folder).ToUpper()
        Assert.Equal({"Block 110", "Plot 89"}, visible())
        form.TxtBoxSearch.Text = "Kasanda"
        Assert.Empty(visible())
        form.TxtBoxSearch.Text = ""
        Assert.Equal(2, visible().Count)
        ' Losing focus with an empty box puts the hint text back, and the hint must not filter any
        ' row.
        Raise(form.TxtBoxSearch, "OnLostFocus", EventArgs.Empty)
        Assert.Equal("Looking for something?", form.TxtBoxSearch.Text)
        Assert.Equal(2, visible().Count)
    End Sub

    <Fact>
    Public Sub DoubleClickOpensTheRowAndNewJrjOpensTheWorkbook()
        Dim file = AddRecent("Plot 89", "2024-03-01 09:00")
        Dim form = StartVelleNix()
        ' A process started for the workbook path is expected to print this line, which
        ' ChildOutput collects from standard output.
        Dim workbook = "VelleNix workbook opened: " & Path.Combine(Application.StartupPath, "VelleNix.xlsm")

        ' Double-clicking the name label must store "OPEN<>" plus the file's path under
        ' FileHandler and start the workbook.
        Dim opened = ChildOutput(Sub() Raise(Rows(form)(0).lbProjName, "OnDoubleClick", EventArgs.Empty))

        Assert.Equal("OPEN<>" & file, Registry.CurrentUser.CreateSubKey("Software\VelleNix\").GetValue("FileHandler"))
        Assert.Contains(workbook, opened)
        Assert.Contains(workbook, ChildOutput(Sub() Raise(form.lblNewJRJ, "OnClick", EventArgs.Empty)))
    End Sub

    <Fact>
    Public Sub PanelsAndRowsLightUpUnderThePointer()
        AddRecent("Plot 89", "2024-03-01 09:00")
        Dim form = StartVelleNix()
        Dim row = Rows(form)(0)
        ' The resting colour of panels and rows is RGB 30,30,30.
        Dim normal = Color.FromArgb(30, 30, 30)

        Raise(form.lblNewJRJ, "OnMouseEnter", EventArgs.Empty)
        Assert.Equal(Color.MidnightBlue, form.pnlNewJRJ.BackColor)
        ' While the pointer stays over the panel, a press drops it to the resting colour and a
        ' release lights it again.
        Raise(form.lblNewJRJ, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
        Assert.Equal(normal, form.pnlNewJRJ.BackColor)
        Raise(form.lblNewJRJ, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
        Assert.Equal(Color.MidnightBlue, form.pnlNewJRJ.BackColor)
        Raise(form.lblNewJRJ, "OnMouseLeave", EventArgs.Empty)
        Assert.Equal(normal, form.pnlNewJRJ.BackColor)

        ' Entering a label inside a row lights the whole row.
        Raise(row.lbPath, "OnMouseEnter", EventArgs.Empty)
        Assert.Equal(Color.MidnightBlue, row.BackColor)
        Raise(row.lbPath, "OnMouseLeave", EventArgs.Empty)
        Assert.Equal(normal, row.BackColor)
    End Sub

    <Fact>
    Public Sub MorePendingBackUpsThanTokensBringUpTokenFormFirst()
        AfterFirstRun()
        ' Twenty-one pending backups against the 20 tokens of a first start must bring up
        ' TokenForm as a modal box during the start.
        AddBackUps(21)
        Dim started As Boolean
        Dim skips As String = Nothing

        Dim boxes = WithDialogs(Sub()
                                    StartVelleNix()
                                    started = True
                                End Sub,
                                Sub(box)
                                    ' started is still False, so the box appeared before
                                    ' StartVelleNix returned.
                                    Assert.False(started)
                                    ' Label2 is read after one press of Later; Proceed then closes
                                    ' the box so the start can show Form1.
                                    Press(box, "Later")
                                    skips = CType(box, TokenForm).Label2.Text
                                    Press(box, "Proceed")
                                End Sub)

        Assert.Equal(1, boxes)
        Assert.Equal("You are left with: 9 times to skip", skips)
        Assert.True(VelleNix.My.MyProject.Forms.Form1.Visible)
    End Sub

    <Fact>
    Public Sub OutOfTokensLocksLater()
        AfterFirstRun()
        AddBackUps(30)
        ' Filled straight from the registry, with no start, before TokenForm is shown.
        VelleNix.My.MyProject.Forms.Form1.unBackedFiles = FileHandler.readUnBackedFiles

        Dim tokens = VelleNix.My.MyProject.Forms.TokenForm
        tokens.Show()

        ' With 30 backups, equal to MaxTokens, the cancel button must be disabled.
        Assert.False(tokens.Cancel_Btn.Enabled)
        Assert.Equal("You are completely out of tokens. Download to proceed", tokens.Label2.Text)
    End Sub

    <Fact>
    Public Sub BackUpRecordsAreReadAndDeletedByJrjNumber()
        AddBackUps(2)

        ' Sorted because registry value order is not fixed; each item is the JRJ number, "<;>",
        ' then the record.
        Assert.Equal({"JRJ-1<;>JRJNO:JRJ-1<->", "JRJ-2<;>JRJNO:JRJ-2<->"}, FileHandler.readUnBackedFiles.Cast(Of String).OrderBy(Function(item) item))
        ' deleteRecent removes the BackUp value with that JRJ number. An unknown number such as
        ' JRJ-9 must change nothing and not throw.
        MyRegistry.deleteRecent("JRJ-1")
        MyRegistry.deleteRecent("JRJ-9")
        Assert.Equal({"JRJ-2<;>JRJNO:JRJ-2<->"}, FileHandler.readUnBackedFiles.Cast(Of String))
    End Sub
End Class
