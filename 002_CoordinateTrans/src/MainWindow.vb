' Drives a wizard-style batch coordinate converter and a separate single-point converter; both
' pass values to Transformation and read back its result properties. The wizard moves through four
' frames tracked by activeframe. The user picks a CSV and a preview of its first rows fills
' ListView1 and may switch the hemisphere. The user then chooses the source and target systems,
' and the export copies the rows with two converted columns appended. The input path, the output
' path and the widest column count are kept in form fields between the browse handler and
' writeTransFile, and InputValidation blocks the export step until a file has been browsed.
Imports System.IO
Public Class MainWindow


    ''' <summary>
    ''' Form-level instance used only by the single-point converter in Button1_Click; writeTransFile
    ''' creates its own.
    ''' </summary>
    Dim transformation As New Transformation
    Dim transFile As String
    ''' <summary>
    ''' Current wizard step, 1 to 5; both navigation buttons switch on it, and the Show_frame
    ''' methods and the export step are the only code that sets it.
    ''' </summary>
    Dim activeframe As Integer
    Dim hemisphere As String
    Dim outPutFile As String
    Dim colms As Integer
    ''' <summary>
    ''' Widest column count seen in the preview rows, which sets how many leading commas the export
    ''' header gets.
    ''' </summary>
    Dim colmCounter As Integer
    Dim northSum As Integer
    Dim info
    Dim i As Integer
    Dim j As Integer
    Dim line
    Dim lineArray() As String
    Dim PathArray() As String
    ''' <summary>
    ''' Set by writeTransFile when opening either stream fails, so the Next handler can stay on the
    ''' export step.
    ''' </summary>
    Dim gotError As Boolean
    Dim btn3tooltip As New ToolTip
    Dim lbl3tooltip As New ToolTip
    Dim outFileTooltip As New ToolTip

    Private Sub MainWindow_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ListView1.Columns(0).Width = ListView1.Width / 2
        ListView1.Columns(1).Width = ListView1.Width / 2
        Me.FormBorderStyle = Windows.Forms.FormBorderStyle.Fixed3D
        Show_frame1()
        CommandButton2.Enabled = False
        AutoScroll = False
    End Sub

    ''' <summary>
    ''' Browses for the input file, previews at most its first seven lines and derives the output
    ''' path. On Error Resume Next lets a failed open fall through to the Err check below.
    ''' </summary>
    Private Sub CommandButton3_Click(sender As Object, e As EventArgs) Handles CommandButton3.Click
        On Error Resume Next
        label3.Text = ""
        ListView1.Items.Clear()
        ' Resets the hemisphere to NORTH before the preview so that isSouth can switch it;
        ' LAT-LONG keeps its locked AUTO value.
        If ComboBox1.Text <> "LAT-LONG" Then
            ComboBox2.Text = "NORTH"
        End If
        Dim ret = FileBrowser.ShowDialog()
        If ret = DialogResult.Cancel Then
            MsgBox("Nothing was selected", MsgBoxStyle.OkOnly, "VelleNix")
        Else
            transFile = FileBrowser.FileName
            Dim mySReader As New StreamReader(transFile)
            If Err.Number = 57 Then
                Err.Clear()
                Errors.OpenFileError()
            Else
                colmCounter = 0
                For i = 0 To 6
                    If mySReader.Peek() = -1 Then Exit For
                    line = mySReader.ReadLine
                    lineArray = Split(line, ",")
                    colms = UBound(lineArray) + 1
                    ' colmCounter keeps the widest row seen, and colms follows it. writeTransFile
                    ' uses colmCounter to size the header line.
                    If colms > colmCounter Then
                        colmCounter = colms
                    Else
                        colms = colmCounter
                    End If
                    Dim ListViewItemNxE As New ListViewItem(lineArray)
                    ListView1.Items.Add(ListViewItemNxE)
                    ' The first field of each previewed row may flip the hemisphere to SOUTH;
                    ' nothing in the loop sets it back to NORTH.
                    isSouth(lineArray(0))
                Next
                mySReader.Close()

                lbl3tooltip.SetToolTip(label3, transFile)
                label3.Text = transFile
                PathArray = Split(transFile, "\")
                ' Drops the last four characters, taken to be the extension, so "C:\data\pts.csv"
                ' becomes "C:\data\pts_transformed.csv".
                outPutFile = transFile.Remove(transFile.Length - 4, 4)
                outPutFile &= "_transformed.csv"
                Label8.Text = outPutFile
                outFileTooltip.SetToolTip(Label8, outPutFile)
                ' After the loop, colms equals colmCounter, the widest preview row.
                If colms > 2 Then
                    Dim part1 As String = "This file contains more than two columns. The first two columns will be imported"
                    Dim part2 As String = "Supported format is: Northing, Easting."
                    info = MsgBox(part1 & vbNewLine & part2, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "VelleNix")
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Next button: steps 1 to 3 advance frames, step 3 requires a selected file, step 4 runs the
    ''' export and turns the button into Close, and step 5 closes the form.
    ''' </summary>
    Private Sub CommandButton1_Click(sender As Object, e As EventArgs) Handles CommandButton1.Click
        On Error Resume Next
        Select Case activeframe
            Case 1
                Show_frame2()
            Case 2
                Show_frame3()
            Case 3
                If InputValidation() Then
                    Show_frame4()
                    Label13.Text = ComboBox1.Text & " UTM Zone 36 " & ComboBox2.Text
                End If
            Case 4
                writeTransFile()
                ' A failed stream open leaves the wizard on step 4 so the user can retry.
                If gotError Then Exit Sub
                activeframe = 5
                CommandButton1.Text = "Close"
                info = MsgBox("Finished Transforming the selected file." & vbNewLine & "Do you want to open the output file", MsgBoxStyle.YesNo + MsgBoxStyle.OkOnly, "VelleNix")
                If info = MsgBoxResult.Yes Then

                    Shell("explorer.exe " & Chr(34) & outPutFile & Chr(34), AppWinStyle.NormalFocus)
                    If Err.Number = 1004 Then
                        Errors.FileOpenError()
                    End If

                End If
            Case 5
                Me.Close()
        End Select
    End Sub

    ''' <summary>
    ''' Back button; step 5 returns to step 3, the same as step 4 does.
    ''' </summary>
    Private Sub CommandButton2_Click(sender As Object, e As EventArgs) Handles CommandButton2.Click
        Select Case activeframe
            Case 2
                Show_frame1()
            Case 3
                Show_frame2()
            Case 4
                Show_frame3()
            Case 5
                Show_frame3()
        End Select
    End Sub

    ''' <summary>
    ''' Geographic input locks the hemisphere to AUTO and relabels the preview columns.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged
        If ComboBox1.Text = "LAT-LONG" Then
            ComboBox2.Text = "AUTO"
            ComboBox2.Enabled = False
            ListView1.Columns(0).Text = "Latitudes"
            ListView1.Columns(1).Text = "Longitudes"
        Else
            ComboBox2.Enabled = True
            ComboBox2.Text = "NORTH"
            ListView1.Columns(0).Text = "Northings"
            ListView1.Columns(1).Text = "Eastings"
        End If
    End Sub

    ''' <summary>
    ''' Each Show_frame method hides all four frames, then shows one at the same fixed position and
    ''' records its step. Only frames 1 and 2 set the Back button's enabled state, so frames 3 and 4
    ''' inherit it.
    ''' </summary>
    Private Sub Show_frame1()
        activeframe = 1
        CommandButton1.Text = "Next >"
        CommandButton2.Enabled = False
        Frame1.Visible = False
        Frame3.Visible = False
        Frame4.Visible = False
        Frame2.Visible = False
        With Frame1
            .Visible = True
            .Top = 6
            .Left = 12
        End With
    End Sub

    Private Sub Show_frame2()
        activeframe = 2
        CommandButton1.Text = "From File"
        CommandButton2.Enabled = True
        Frame1.Visible = False
        Frame3.Visible = False
        Frame4.Visible = False
        Frame2.Visible = False

        With Frame2
            .Visible = True
            .Top = 6
            .Left = 12
        End With
    End Sub

    Private Sub Show_frame3()
        activeframe = 3
        CommandButton1.Text = "Next >"
        Frame1.Visible = False
        Frame3.Visible = False
        Frame4.Visible = False
        Frame2.Visible = False
        With Frame3
            .Visible = True
            .Top = 6
            .Left = 12
        End With
    End Sub

    Private Sub Show_frame4()
        activeframe = 4
        CommandButton1.Text = "Export"
        Frame1.Visible = False
        Frame3.Visible = False
        Frame4.Visible = False
        Frame2.Visible = False
        With Frame4
            .Visible = True
            .Top = 6
            .Left = 12
        End With
    End Sub

    ''' <summary>
    ''' Only checks that a file path has been shown in label3; the file's contents are not checked
    ''' here.
    ''' </summary>
    Private Function InputValidation() As Boolean
        If label3.Text = "" Then
            info = MsgBox("The input file is blank. Select file to proceed", MsgBoxStyle.OkOnly, "VelleNix")
            Return False
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Reads the whole input again and writes each line to the output with two transformed values
    ''' appended, using a fresh Transformation per export.
    ''' </summary>
    Private Sub writeTransFile()
        Dim sourceCRS As String
        Dim targetCRS As String
        Dim sourceHem As String
        Dim transformer As New Transformation
        sourceHem = ComboBox2.Text
        targetCRS = ComboBox3.Text
        sourceCRS = ComboBox1.Text
        If sourceCRS = "LAT-LONG" Then
            sourceCRS = "WGS 1984"
        End If
        On Error Resume Next
        Dim myReader As New StreamReader(transFile)
        Dim myWriter As New StreamWriter(outPutFile)
        ' Captured before any Err.Clear below, so it records every open failure, whatever its
        ' number.
        gotError = Err.Number <> 0
        If Err.Number = 75 Then
            Errors.fileAccessError()
        ElseIf Err.Number = 55 Then
            Err.Clear()
            Errors.OpenFileError()
        ElseIf Err.Number = 56 Then
            Err.Clear()
            Errors.OpenFileError()
        ElseIf Err.Number = 57 Then
            Err.Clear()
            Errors.OpenFileError()
        ElseIf Err.Number <> 0 Then
            Errors.OpenFileError()
        Else

            myWriter.WriteLine("This file was transformed by VelleNix from " & ComboBox1.Text & " to " & targetCRS)
            Dim headerLine As String
            Dim headers As String
            If ComboBox3.Text = "LAT-LONG" Then
                headers = "Latitude,Longitude"
            Else
                headers = "Northing,Easting"
            End If
            ' Writes one leading comma per input column so the new headers sit above the appended
            ' values. For example, colmCounter = 2 gives ",,Northing,Easting", which puts the
            ' headers in columns 3 and 4.
            For i = 1 To colmCounter
                headerLine = headerLine & ","

            Next
            myWriter.WriteLine(headerLine & headers)

            ' Each row keeps its original text, so input columns stay in place and the new values
            ' land under the offset header.
            Do While myReader.Peek <> -1
                line = myReader.ReadLine
                lineArray = Split(line, ",")
                colms = UBound(lineArray) + 1


                ' A row with no comma gives a one-element array; resizing keeps index 1 valid. Its
                ' empty elements fail the numeric test, so the row gets Error markers.
                If colms < 2 Then
                    ReDim lineArray(0 To 2)
                End If

                If IsNumeric(lineArray(0)) And IsNumeric(lineArray(1)) Then
                    If ComboBox1.Text = "LAT-LONG" Then
                        transformer.geographic(lineArray(0), lineArray(1))
                    Else
                        transformer.transform(lineArray(0), lineArray(1), sourceHem, sourceCRS)
                    End If

                    ' A target name outside these four cases writes nothing for that row.
                    Select Case targetCRS
                        Case "WGS 1984"
                            myWriter.WriteLine(line & "," & transformer.WGSNorthing & "," & transformer.WGSEasting)
                        Case "ARC 1960"
                            myWriter.WriteLine(line & "," & transformer.ARCNorthing & "," & transformer.ARCEasting)
                        Case "ITRF 2005"
                            myWriter.WriteLine(line & "," & transformer.ITRFNorthing & "," & transformer.ITRFEasting)
                        Case "LAT-LONG"
                            myWriter.WriteLine(line & "," & transformer.latitude & "," & transformer.longitude)
                    End Select
                Else
                    myWriter.WriteLine(line & "," & "Error" & "," & "Error")
                End If
            Loop

            myWriter.Close()
            myReader.Close()

            transformer = Nothing

        End If
        ' In a single-line If both statements are conditional, so the streams are closed here only
        ' after an open failure; the earlier On Error Resume Next skips errors from these calls.
        If gotError Then myReader.Close() : myWriter.Close()
    End Sub

    ''' <summary>
    ''' Guesses the hemisphere from one preview value. Multiplying by 1 forces a numeric conversion;
    ''' text such as a header raises an error, which jumps to L0 and is cleared, leaving the
    ''' hemisphere unchanged. For example, "9500000" exceeds 5000000 and sets SOUTH for projected
    ''' input.
    ''' </summary>
    Private Sub isSouth(ByVal val)
        On Error GoTo L0
        val *= 1

        If val > 5000000 And ComboBox1.Text <> "LAT-LONG" Then
            ComboBox2.Text = "SOUTH"
        End If
L0:
        Err.Clear()
    End Sub

    ''' <summary>
    ''' Single-point conversion: both text boxes must be numeric, or the failing one turns red and
    ''' nothing is converted.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        If TextBox1.Text = "" Or IsNumeric(TextBox1.Text) = False Then
            ErrWarning(TextBox1)
            Return
        End If

        If TextBox2.Text = "" Or IsNumeric(TextBox2.Text) = False Then
            ErrWarning(TextBox2)
            Return
        End If

        If ComboBox4.Text = "LAT-LONG" Then
            transformation.geographic(TextBox1.Text, TextBox2.Text)
        Else
            transformation.transform(TextBox1.Text, TextBox2.Text, ComboBox5.Text, ComboBox4.Text)
        End If


        ' Projected results are rounded to three decimals; latitude and longitude are shown
        ' unrounded, and an unknown target shows ERROR.
        Select Case ComboBox6.Text
            Case "WGS 1984"
                TextBox3.Text = Math.Round(transformation.WGSNorthing, 3)
                TextBox4.Text = Math.Round(transformation.WGSEasting, 3)

            Case "ARC 1960"
                TextBox3.Text = Math.Round(transformation.ARCNorthing, 3)
                TextBox4.Text = Math.Round(transformation.ARCEasting, 3)

            Case "ITRF 2005"
                TextBox3.Text = Math.Round(transformation.ITRFNorthing, 3)
                TextBox4.Text = Math.Round(transformation.ITRFEasting, 3)

            Case "LAT-LONG"
                TextBox3.Text = transformation.latitude
                TextBox4.Text = transformation.longitude

            Case Else
                TextBox3.Text = "ERROR"
                TextBox4.Text = "ERROR"

        End Select

    End Sub

    ''' <summary>
    ''' The red background persists until the box gets focus, when the GotFocus handlers below reset
    ''' it to white.
    ''' </summary>
    Private Sub ErrWarning(ByVal textbox As TextBox)
        textbox.BackColor = Color.IndianRed
    End Sub

    Private Sub TextBox1_GotFocus(sender As Object, e As EventArgs) Handles TextBox1.GotFocus
        TextBox1.BackColor = Color.White
    End Sub

    Private Sub TextBox2_GotFocus(sender As Object, e As EventArgs) Handles TextBox2.GotFocus
        TextBox2.BackColor = Color.White

    End Sub

    Private Sub ComboBox4_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox4.SelectedIndexChanged
        If ComboBox4.Text = "LAT-LONG" Then
            Label9.Text = "Latitude"
            Label10.Text = "Longitude"
        Else
            Label9.Text = "Northing"
            Label10.Text = "Easting"
        End If
    End Sub

    Private Sub ComboBox6_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox6.SelectedIndexChanged
        If ComboBox6.Text = "LAT-LONG" Then
            Label11.Text = "Latitude"
            Label12.Text = "Longitude"
        Else
            Label11.Text = "Northing"
            Label12.Text = "Easting"
        End If
    End Sub

    Private Sub MainWindow_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        transformation = Nothing
    End Sub
End Class
