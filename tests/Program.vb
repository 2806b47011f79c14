Imports System.Collections.ObjectModel
Imports System.IO
Imports System.Reflection
Imports System.Runtime.InteropServices
Imports Microsoft.Win32

''' <summary>
''' Starts the programs' forms as they start themselves, answers their modal boxes as a user
''' would, and keeps the registry the tests fill under HKCU\Software\VelleNix.
''' </summary>
Friend Module Program

    ''' <summary>
    ''' Empties the registry VelleNix reads, spelling each key as the program does.
    ''' </summary>
    Sub ClearRegistry()
        For Each path In {"Software\VelleNix\", "Software\VelleNix\RecentFiles\", "Software\VelleNix\BackUp"}
            Dim key As RegistryKey = Registry.CurrentUser.CreateSubKey(path)
            For Each name In key.GetValueNames
                key.DeleteValue(name)
            Next
        Next
    End Sub

    ''' <summary>
    ''' Shows the start screen the way My.Application starts it, with no command-line argument,
    ''' and MyRegistry loaded anew as in a new process.
    ''' </summary>
    Function StartVelleNix() As VelleNix.Form1
        GetType(ApplicationServices.ConsoleApplicationBase).GetProperty("InternalCommandLine", BindingFlags.NonPublic Or BindingFlags.Instance) _
            .SetValue(VelleNix.My.MyProject.Application, New ReadOnlyCollection(Of String)(New String() {}))
        GetType(VelleNix.MyRegistry).TypeInitializer.Invoke(Nothing, Nothing)
        Dim form = VelleNix.My.MyProject.Forms.Form1
        form.Show()
        Application.DoEvents()
        Return form
    End Function

    ''' <summary>
    ''' Runs action; each modal box it opens is handed to answer, which must close it. A failure
    ''' in answer closes the box and is thrown here. Returns how many boxes were answered.
    ''' </summary>
    Function WithDialogs(action As Action, answer As Action(Of Form)) As Integer
        Dim answered As Integer
        Dim failure As Exception = Nothing
        Dim timer As New Timer With {.Interval = 200}
        AddHandler timer.Tick, Sub()
                                   For Each box As Form In New ArrayList(Application.OpenForms)
                                       If box.Modal AndAlso box.Visible AndAlso failure Is Nothing Then
                                           answered += 1
                                           Try
                                               answer(box)
                                           Catch ex As Exception
                                               failure = ex
                                               box.Dispose()
                                           End Try
                                       End If
                                   Next
                               End Sub
        timer.Start()
        Try
            action()
        Finally
            timer.Dispose()
        End Try
        If failure IsNot Nothing Then Throw New Exception("A box was answered wrongly", failure)
        Return answered
    End Function

    ''' <summary>
    ''' Presses the button that shows text on a box, as the user would.
    ''' </summary>
    Sub Press(box As Control, text As String)
        Dim button = Buttons(box).FirstOrDefault(Function(found) found.Text.Replace("&", "") = text)
        If button Is Nothing Then Throw New InvalidOperationException("No " & text & " button on " & box.Text)
        button.PerformClick()
    End Sub

    Private Iterator Function Buttons(parent As Control) As IEnumerable(Of Button)
        For Each ctl As Control In parent.Controls
            If TypeOf ctl Is Button Then Yield CType(ctl, Button)
            For Each inner In Buttons(ctl)
                Yield inner
            Next
        Next
    End Function

    ''' <summary>
    ''' Raises a control's event through its protected On method, as a mouse would.
    ''' </summary>
    Sub Raise(ctl As Control, onEvent As String, e As EventArgs)
        GetType(Control).GetMethod(onEvent, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(ctl, {e})
    End Sub

    <DllImport("libc")>
    Private Function dup(fd As Integer) As Integer
    End Function

    <DllImport("libc")>
    Private Function dup2(fd As Integer, fd2 As Integer) As Integer
    End Function

    ''' <summary>
    ''' Returns what the processes that action starts print on standard output within five
    ''' seconds.
    ''' </summary>
    Function ChildOutput(action As Action) As String
        Dim file = Path.GetTempFileName()
        Dim saved = dup(1)
        Using capture As New FileStream(file, FileMode.Create)
            dup2(capture.SafeFileHandle.DangerousGetHandle().ToInt32(), 1)
            Try
                action()
                Dim waited = Stopwatch.StartNew()
                Do While capture.Length = 0 AndAlso waited.ElapsedMilliseconds < 5000
                    Threading.Thread.Sleep(50)
                Loop
                Threading.Thread.Sleep(200)
            Finally
                dup2(saved, 1)
            End Try
        End Using
        Return IO.File.ReadAllText(file)
    End Function
End Module
