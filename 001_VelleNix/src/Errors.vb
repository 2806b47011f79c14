''' <summary>
''' Tells the user in a message box what went wrong. CoordinateTrans compiles this file too.
''' </summary>
Module Errors

    ''' <summary>
    ''' Puts the error's Description on its own line under the fixed text; each box in this module
    ''' is modal, titled VelleNix, with the critical icon.
    ''' </summary>
    Public Sub DbError(ByVal e As ErrObject)
        MsgBox("The recent files database could not be read or written." & vbNewLine & e.Description, MsgBoxStyle.Critical, "VelleNix")
    End Sub

    Public Sub NoInternet()
        MsgBox("No internet connection. Connect to the internet and try again.", MsgBoxStyle.Critical, "VelleNix")
    End Sub

    Public Sub OpenFileError()
        MsgBox("The file could not be opened. Check that it exists and is not in use.", MsgBoxStyle.Critical, "VelleNix")
    End Sub

    ''' <summary>
    ''' Unlike OpenFileError, the write here already succeeded, so only the later open of the output
    ''' failed.
    ''' </summary>
    Public Sub FileOpenError()
        MsgBox("The output file was written but could not be opened.", MsgBoxStyle.Critical, "VelleNix")
    End Sub

    Public Sub fileAccessError()
        MsgBox("The output file could not be written. Close it in any other program and try again.", MsgBoxStyle.Critical, "VelleNix")
    End Sub
End Module
