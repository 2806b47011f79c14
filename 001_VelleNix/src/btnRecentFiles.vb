''' <summary>
''' Keeps lbDate flush with the control's right edge by recomputing its Left position when the
''' control loads and whenever it resizes.
''' </summary>
Public Class btnRecentFiles

    Private Sub btnRecentFiles_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        ' For example, a control width of 300 and a label width of 80 give Left 220.
        lbDate.Left = Me.Width - lbDate.Width
    End Sub

    Private Sub btnRecentFiles_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        lbDate.Left = Me.Width - lbDate.Width
    End Sub

    Private Sub btnRecentFiles_Click(sender As Object, e As EventArgs) Handles Me.Click

    End Sub
End Class
