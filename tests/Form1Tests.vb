' One test a job of the draw pad, each through a Form1 shown as Main shows it, driven by its own
' controls; mouse events are raised on PictureBox1, so the Handles wiring is exercised too.
Public Class Form1Tests
    Implements IDisposable

    Private ReadOnly f As New Form1()
    Private ReadOnly canvas As Bitmap

    Public Sub New()
        f.Show()
        Application.DoEvents()
        ' The bitmap is captured once here, so later tests can use Assert.Same to show that the
        ' committed canvas is this same object and not a replacement.
        canvas = CType(f.PictureBox1.Image, Bitmap)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        f.Dispose()
    End Sub

    Private Sub Mouse(what As String, x As Integer, y As Integer)
        ' OnMouseDown, OnMouseMove and OnMouseUp are protected on Control, so they are reached
        ' through reflection. Invoking them on PictureBox1 raises its events and runs the form's
        ' Handles wiring, always with the left button and one click.
        GetType(Control).GetMethod("OnMouse" & what, BindingFlags.NonPublic Or BindingFlags.Instance) _
            .Invoke(f.PictureBox1, New Object() {New MouseEventArgs(MouseButtons.Left, 1, x, y, 0)})
    End Sub

    Private Sub Stroke(y As Integer)
        Mouse("Down", 10, y)
        Mouse("Move", 50, y)
        Mouse("Up", 50, y)
    End Sub

    Private Sub AssertPixel(c As Color, x As Integer, y As Integer)
        ' The colours are compared as ARGB values because Color equality also compares the named
        ' state, so Color.Red never equals a pixel read back from the bitmap.
        Assert.Equal(c.ToArgb(), canvas.GetPixel(x, y).ToArgb())
    End Sub

    ' True when the pixel at (x, y), or one beside it, has the colour c.
    Private Shared Function Near(image As Image, x As Integer, y As Integer, c As Color) As Boolean
        ' This 3×3 neighbourhood lets a check accept an outline that rounds one pixel off. Callers
        ' must keep (x, y) at least one pixel inside the image, or GetPixel throws.
        For dx = -1 To 1
            For dy = -1 To 1
                If CType(image, Bitmap).GetPixel(x + dx, y + dy).ToArgb() = c.ToArgb() Then Return True
            Next
        Next
        Return False
    End Function

    <Fact>
    Public Sub OpensWithWhiteCanvasRedPenAndLine()
        AssertPixel(Color.White, 0, 0)
        Assert.True(f.RdRed.Checked)
        Assert.True(f.RdLine.Checked)
    End Sub

    <Fact>
    Public Sub LineDragDrawsOneFreehandStroke()
        Mouse("Down", 10, 10)
        Mouse("Move", 50, 10)
        Mouse("Move", 50, 50)
        Mouse("Up", 50, 50)
        Assert.Same(canvas, f.PictureBox1.Image)
        ' (30,10) and (50,30) are the midpoints of the two dragged segments. (30,30) stays white,
        ' which shows that no straight line joins the start to the end.
        AssertPixel(Color.Red, 30, 10)
        AssertPixel(Color.Red, 50, 30)
        AssertPixel(Color.White, 30, 30)
    End Sub

    ' The preview spans (20,20)-(60,50) and the release (20,20)-(100,80): both shapes have their
    ' bottom at the middle of that span, and only a box fills the corner.
    <Theory>
    <InlineData("RdRect", True)>
    <InlineData("RdCircle", False)>
    Public Sub ShapePreviewsOnACopyAndCommitsOnMouseUp(radio As String, cornerDrawn As Boolean)
        ' The search is recursive because the radio button may sit inside a container.
        ' PerformClick checks it just as a user click would.
        CType(f.Controls.Find(radio, True)(0), RadioButton).PerformClick()
        Mouse("Down", 20, 20)
        Mouse("Move", 60, 50)
        ' The first preview box spans (20,20)-(60,50), so its bottom-middle is (40,50). The canvas
        ' stays untouched while the preview is drawn.
        Assert.True(Near(f.PictureBox1.Image, 40, 50, Color.Red))
        Assert.False(Near(canvas, 40, 50, Color.Red))
        Dim firstPreview = f.PictureBox1.Image
        Mouse("Move", 70, 60)
        ' The preview now ends at y=60, so its old bottom is gone: each preview is drawn fresh and
        ' does not pile up on the last one.
        Assert.False(Near(f.PictureBox1.Image, 40, 50, Color.Red))
        ' The replaced preview image has been disposed, and reading Width from a disposed Image
        ' throws ArgumentException.
        Assert.Throws(Of ArgumentException)(Function() firstPreview.Width)
        Mouse("Up", 100, 80)
        Assert.Same(canvas, f.PictureBox1.Image)
        ' The release box spans (20,20)-(100,80), so its bottom-middle is (60,80). Neither
        ' preview's bottom, at (40,50) or (45,60), reaches the canvas.
        Assert.True(Near(canvas, 60, 80, Color.Red))
        Assert.False(Near(canvas, 40, 50, Color.Red))
        Assert.False(Near(canvas, 45, 60, Color.Red))
        Assert.Equal(cornerDrawn, Near(canvas, 100, 80, Color.Red))
        ' Dragged up and to the left, from (300,200) to (200,120): both shapes touch (250,120).
        Mouse("Down", 300, 200)
        Mouse("Move", 200, 120)
        Assert.True(Near(f.PictureBox1.Image, 250, 120, Color.Red))
        Mouse("Up", 200, 120)
        Assert.True(Near(canvas, 250, 120, Color.Red))
    End Sub

    <Fact>
    Public Sub BlueAndGreenGiveStrokesOfThatColour()
        f.RdBlue.PerformClick()
        Stroke(10)
        f.RdGreen.PerformClick()
        Stroke(20)
        AssertPixel(Color.Blue, 30, 10)
        AssertPixel(Color.Green, 30, 20)
    End Sub

    <Fact>
    Public Sub PixelSizeWidensTheStrokeAfterAColourChange()
        ' A width of 5 centred on y=30 covers y=32 but not y=35. The colour click comes after the
        ' value is set.
        f.TBPixcelSize.Value = 5
        f.RdBlue.PerformClick()
        Stroke(30)
        AssertPixel(Color.Blue, 30, 32)
        AssertPixel(Color.White, 30, 35)
    End Sub

    <Fact>
    Public Sub ClearWhitensTheCanvasAlsoFromAPreview()
        Stroke(10)
        f.RdRect.PerformClick()
        Mouse("Down", 20, 20)
        Mouse("Move", 60, 50)
        ' Clearing in the middle of a preview must put the canvas object back in PictureBox1 and
        ' wipe the earlier stroke.
        f.BtnClear.PerformClick()
        Assert.Same(canvas, f.PictureBox1.Image)
        AssertPixel(Color.White, 30, 10)
    End Sub

    ' Fills Mono's save dialog once BtnSave shows it: file name, "Save as type" item, then button.
    Private Sub Answer(file As String, type As Integer, button As String)
        ' The modal dialog blocks PerformClick, so this timer, which ticks on the dialog's message
        ' loop, polls every 100 ms until the dialog opens.
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick,
            Sub()
                Dim d = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(o) o IsNot f)
                If d Is Nothing Then Return
                t.Stop()
                ' An exact type match leaves out any ComboBox subclasses. The empty box is taken
                ' as the file name box and the filled one as the type list.
                Dim boxes = d.Controls.OfType(Of ComboBox)().Where(Function(c) c.GetType() Is GetType(ComboBox))
                boxes.First(Function(c) c.Items.Count = 0).Text = file
                boxes.First(Function(c) c.Items.Count > 0).SelectedIndex = type
                d.Controls.OfType(Of Button)().First(Function(b) b.Text = button).PerformClick()
            End Sub
        t.Start()
        f.BtnSave.PerformClick()
        t.Dispose()
    End Sub

    <Fact>
    Public Sub SaveWritesEachTypeInItsFormatAndCancelWritesNothing()
        Dim dir = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(dir)
        Try
            Dim names = {"pad.gif", "pad.bmp", "pad.jpg"}
            Dim magic = {New Byte() {71, 73, 70}, New Byte() {66, 77}, New Byte() {255, 216}}
            For i = 0 To 2
                Answer(Path.Combine(dir, names(i)), i, "Save")
                ' Only the leading bytes are read, and they must match the expected header for the
                ' chosen type index.
                Assert.Equal(magic(i), File.ReadAllBytes(Path.Combine(dir, names(i))).Take(magic(i).Length))
            Next
            Answer(Path.Combine(dir, "cancelled.gif"), 0, "Cancel")
            ' Three files means Cancel wrote nothing.
            Assert.Equal(3, Directory.GetFiles(dir).Length)
        Finally
            Directory.Delete(dir, True)
        End Try
    End Sub
End Class
