' Recolours containers and a control as the mouse moves over three controls wired through
' WithEvents fields, and opens a file when the second control is double-clicked. Handlers attach
' only once outside code assigns a control to MyButton, MyButton2 or MyButton3. The first two tint
' their Parent, so they must sit inside a container; the third tints itself and sets the tooltip
' title on Form1 from its Tag.
Imports System.Drawing.Drawing2D
Imports System.ComponentModel
Imports System.Windows.Forms

Public Class btnClickLogic
    Private ReadOnly HoverColor As Color = Color.MidnightBlue
    Private ReadOnly NormalColor As Color = Color.FromArgb(30, 30, 30)

    Friend WithEvents MyButton As Control
    Friend WithEvents MyButton2 As Control
    Friend WithEvents MyButton3 As Control


    Private Sub MyButton_MouseEnter(sender As Object, e As EventArgs) Handles MyButton.MouseEnter
        MyButton.Parent.BackColor = HoverColor
    End Sub

    Private Sub MyButton_MouseLeave(sender As Object, e As EventArgs) Handles MyButton.MouseLeave
        MyButton.Parent.BackColor = NormalColor
    End Sub

    Private Sub MyButton2_MouseEnter(sender As Object, e As EventArgs) Handles MyButton2.MouseEnter
        MyButton2.Parent.BackColor = HoverColor
    End Sub

    Private Sub MyButton2_MouseLeave(sender As Object, e As EventArgs) Handles MyButton2.MouseLeave
        MyButton2.Parent.BackColor = NormalColor
    End Sub

    Private Sub MyButton2_DoubleClick(sender As Object, e As EventArgs) Handles MyButton2.DoubleClick
        ' The file path is the parent's Tag converted with CStr, so the container holding
        ' MyButton2 must carry the path.
        FileHandler.runFileHandler("OPEN", CStr(MyButton2.Parent.Tag))
    End Sub

    ''' <summary>
    ''' Pressing reverts to NormalColor and releasing restores HoverColor, which gives a press flash
    ''' while the pointer stays over the control.
    ''' </summary>
    Private Sub MyButton_MouseDown(sender As Object, e As MouseEventArgs) Handles MyButton.MouseDown
        MyButton.Parent.BackColor = NormalColor
    End Sub

    Private Sub MyButton_MouseUp(sender As Object, e As MouseEventArgs) Handles MyButton.MouseUp
        MyButton.Parent.BackColor = HoverColor

    End Sub

    Private Sub MyButton3_MouseEnter(sender As Object, e As EventArgs) Handles MyButton3.MouseEnter
        MyButton3.BackColor = HoverColor
        Form1.ToolTip1.ToolTipTitle = CStr(MyButton3.Tag)
    End Sub

    Private Sub MyButton3_MouseLeave(sender As Object, e As EventArgs) Handles MyButton3.MouseLeave
        MyButton3.BackColor = NormalColor
    End Sub
End Class
