Imports Microsoft.Win32

''' <summary>
''' Hands JRJ files to the VelleNix workbook, which reads the FileHandler value when it opens, and
''' reads the JRJ records still waiting under the BackUp key.
''' </summary>
Module FileHandler

    Public Sub OpenExlVellenix()
        Process.Start(Application.StartupPath + "\VelleNix.xlsm")
    End Sub

    ''' <summary>
    ''' Stores "action&lt;&gt;path", for example "OPEN&lt;&gt;C:\Jobs\a.jrj", then opens the workbook.
    ''' </summary>
    Public Sub runFileHandler(ByVal action As String, ByVal path As String)
        Dim key As RegistryKey = Registry.CurrentUser.CreateSubKey("Software\VelleNix\")
        key.SetValue("FileHandler", action & "<>" & path)
        OpenExlVellenix()
    End Sub

    ''' <summary>
    ''' One item per BackUp value: the JRJ number (the value's name), "&lt;;&gt;", then the record.
    ''' </summary>
    Public Function readUnBackedFiles() As ArrayList
        Dim files As New ArrayList
        Dim BACKreg As RegistryKey = Registry.CurrentUser.CreateSubKey("Software\VelleNix\BackUp")
        For Each jrjNumber As String In BACKreg.GetValueNames
            files.Add(jrjNumber & "<;>" & BACKreg.GetValue(jrjNumber))
        Next
        Return files
    End Function
End Module
