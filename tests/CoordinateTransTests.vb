Imports System.IO
Imports Coordinate_Trans

''' <summary>
''' Drives the MainWindow that My.Forms hands out. Because Dispose disposes it and xUnit builds one
''' instance per test, each test reads a new window that starts on its first frame.
''' </summary>
Public Class CoordinateTransTests
    Implements IDisposable

    ''' <summary>
    ''' This is read while the test instance is built, after the previous test disposed its window,
    ''' so My.Forms supplies a new form.
    ''' </summary>
    Private ReadOnly window As MainWindow = Coordinate_Trans.My.MyProject.Forms.MainWindow

    Public Sub New()
        window.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        window.Dispose()
    End Sub

    <Fact>
    Public Sub TransformsBetweenGridAndGeographic()
        Dim point As New Transformation

        ' geographic takes latitude, then longitude, in degrees and fills the grid coordinates for
        ' every datum. The third argument of Assert.Equal sets how many decimals must match.
        point.geographic(0.3476, 32.5825)
        Assert.Equal(38421.28, point.WGSNorthing, 2)
        Assert.Equal(453543.14, point.WGSEasting, 2)
        Assert.Equal(38723.0115, point.ARCNorthing, 4)
        Assert.Equal(453461.2587, point.ARCEasting, 4)
        ' The ITRF and WGS northings are expected to be exactly equal.
        Assert.Equal(point.WGSNorthing, point.ITRFNorthing)
        Assert.InRange(point.latitude, 0.3476 - 0.000001, 0.3476 + 0.000001)
        Assert.InRange(point.longitude, 32.5825 - 0.000001, 32.5825 + 0.000001)
        ' Only the longitude is checked for this second point.
        point.geographic(0.5, 36.8)
        Assert.InRange(point.longitude, 36.8 - 0.000001, 36.8 + 0.000001)

        ' transform takes northing, easting, hemisphere and source datum. From ARC 1960 the ARC
        ' northing is kept as given, and the WGS northing becomes 99698.55.
        point.transform(100000, 500000, "NORTH", "ARC 1960")
        Assert.Equal(99698.55, point.WGSNorthing, 2)
        Assert.Equal(100000, point.ARCNorthing)

        ' South of the equator the WGS northing counts down from 10000000, so -0.3476 gives
        ' 10000000 - 38421.28 = 9961578.72. Feeding that back with SOUTH must return the same
        ' latitude.
        point.geographic(-0.3476, 32.5825)
        Assert.Equal(10000000 - 38421.28, point.WGSNorthing, 2)
        point.transform(point.WGSNorthing, point.WGSEasting, "SOUTH", "WGS 1984")
        Assert.InRange(point.latitude, -0.3476 - 0.000001, -0.3476 + 0.000001)

        ' With a datum name not used above, the earlier southern results must stay in place.
        point.transform(1, 2, "NORTH", "UTM")
        Assert.Equal(10000000 - 38421.28, point.WGSNorthing, 2)
        Assert.InRange(point.latitude, -0.3476 - 0.000001, -0.3476 + 0.000001)
    End Sub

    <Fact>
    Public Sub SingleCoordinateShowsTheResultOrMarksTheBox()
        ' One click moves the wizard from its first frame to the next, where the single-point
        ' boxes and Button1 are used.
        window.CommandButton1.PerformClick()
        window.TextBox1.Text = "100000"
        window.TextBox2.Text = "500000"
        window.ComboBox4.SelectedItem = "ARC 1960"
        window.ComboBox6.SelectedItem = "WGS 1984"

        window.Button1.PerformClick()
        ' Results show three decimals, agreeing with the 99698.55 northing from the transform
        ' test.
        Assert.Equal("99698.554", window.TextBox3.Text)
        Assert.Equal("500082.078", window.TextBox4.Text)

        ' With LAT-LONG as the target, the output labels change and TextBox3 holds a latitude in
        ' degrees.
        window.ComboBox6.SelectedItem = "LAT-LONG"
        window.Button1.PerformClick()
        Assert.Equal(("Latitude", "Longitude"), (window.Label11.Text, window.Label12.Text))
        Assert.Equal(0.902003346521756, CDbl(window.TextBox3.Text), 12)

        ' The source labels change as soon as the combo box changes, with no click.
        window.ComboBox4.SelectedItem = "LAT-LONG"
        Assert.Equal(("Latitude", "Longitude"), (window.Label9.Text, window.Label10.Text))

        ' The letter O in place of zeros marks TextBox2 IndianRed and leaves the earlier result in
        ' TextBox3 unchanged.
        window.TextBox2.Text = "5OOOOO"
        window.Button1.PerformClick()
        Assert.Equal(Color.IndianRed, window.TextBox2.BackColor)
        Assert.Equal(0.902003346521756, CDbl(window.TextBox3.Text), 12)
        window.TextBox1.Text = ""
        window.Button1.PerformClick()
        Assert.Equal(Color.IndianRed, window.TextBox1.BackColor)
        ' Focusing a marked box turns it white again.
        window.TextBox1.Focus()
        Assert.Equal(Color.White, window.TextBox1.BackColor)
    End Sub

    <Fact>
    Public Sub WholeFileIsPreviewedAndExported()
        Dim folder = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(folder)
        Dim input = Path.Combine(folder, "pts.csv")
        ' Eight northing,easting rows count down from the southern northing 9961578.72. A
        ' non-numeric row is inserted third, giving nine lines.
        Dim rows = Enumerable.Range(1, 8).Select(Function(i) (9961578.72 - i) & "," & 453543.14).ToList()
        rows.Insert(2, "BM1,500000")
        File.WriteAllLines(input, rows)

        ' Two clicks reach the file frame. FileBrowser's name is set first, and the box the next
        ' click raises is answered Open.
        window.CommandButton1.PerformClick()
        window.CommandButton1.PerformClick()
        window.FileBrowser.FileName = input
        WithDialogs(Sub() window.CommandButton3.PerformClick(), Sub(box) Press(box, "Open"))

        ' The preview must hold 7 items and SOUTH must be picked, though the test never sets
        ' ComboBox2. The output path adds _transformed to the input name.
        Assert.Equal(7, window.ListView1.Items.Count)
        Assert.Equal("SOUTH", window.ComboBox2.Text)
        Dim output = Path.Combine(folder, "pts_transformed.csv")
        Assert.Equal(output, window.Label8.Text)

        ' After one more click, choosing ARC 1960 turns the button into Export. The single box
        ' raised during export is answered No.
        window.CommandButton1.PerformClick()
        window.ComboBox3.SelectedItem = "ARC 1960"
        Assert.Equal("Export", window.CommandButton1.Text)
        Dim boxes = WithDialogs(Sub() window.CommandButton1.PerformClick(), Sub(box) Press(box, "No"))

        Assert.Equal(1, boxes)
        ' The output is a title line, a column line, then each input row with two columns added.
        ' Nine rows therefore give eleven lines, and the BM1 row sits at index 4 with Error twice.
        Dim lines = File.ReadAllLines(output)
        Assert.Equal("This file was transformed by VelleNix from WGS 1984 to ARC 1960", lines(0))
        Assert.Equal(",,Northing,Easting", lines(1))
        Assert.Equal(rows.Count + 2, lines.Length)
        Assert.Equal("BM1,500000,Error,Error", lines(4))
        Dim first = lines(2).Split(","c)
        Assert.Equal(rows(0), first(0) & "," & first(1))
        ' The first row, 9961578.72 - 1 = 9961577.72, comes out as 9961879.754 in ARC 1960.
        Assert.Equal(9961879.754, CDbl(first(2)), 3)
        Assert.Equal(453461.230, CDbl(first(3)), 3)
        Assert.Equal("Close", window.CommandButton1.Text)
        Directory.Delete(folder, True)
    End Sub

    <Fact>
    Public Sub WizardStepsThroughItsFrames()
        ' CommandButton2 steps back one frame at a time and is disabled on the first frame.
        Assert.True(window.Frame1.Visible)
        Assert.StartsWith("This wizard transforms coordinates", window.lb3.Text)
        Assert.False(window.CommandButton2.Enabled)

        window.CommandButton1.PerformClick()
        Assert.True(window.Frame2.Visible)
        Assert.Equal("From File", window.CommandButton1.Text)

        window.CommandButton1.PerformClick()
        Assert.True(window.Frame3.Visible)
        Assert.Equal("Next >", window.CommandButton1.Text)
        ' Pressing Next on the third frame with no file chosen raises one box, answered OK, and
        ' the wizard stays on Frame3.
        Dim boxes = WithDialogs(Sub() window.CommandButton1.PerformClick(), Sub(box) Press(box, "OK"))
        Assert.Equal(1, boxes)
        Assert.True(window.Frame3.Visible)

        window.CommandButton2.PerformClick()
        Assert.True(window.Frame2.Visible)
        window.CommandButton2.PerformClick()
        Assert.True(window.Frame1.Visible)
        Assert.False(window.CommandButton2.Enabled)
    End Sub
End Class
