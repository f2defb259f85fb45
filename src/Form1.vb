Public Class Form1
    Inherits System.Windows.Forms.Form

    Public Shared Sub Main()
        Application.Run(New Form1)
    End Sub

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Dim myPen As New Pen(Color.Red) ' set pen color
    Dim ObjType As Integer
    Dim isDrawing As Boolean
    Dim bmp, bmpnew As Bitmap
    Dim startX, startY As Int32 ' where the drag, or the last line segment, started

    Private Sub PictureBox1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseDown
        isDrawing = True
        startX = e.X
        startY = e.Y

    End Sub

    Private Sub PictureBox1_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseMove
        'the idea of drawing here, is that ..
        'when user select any control object type from the toobox, the screen
        'must be cleared of the the previous draw so many time . And when  we want
        'to draw a drawing shapes then dont draw them straight but instead
        'draw a drawing shape temporary first and let them changes  as
        'Mouse move. see form for more clear idea. 
        If isDrawing Then
            ' ObjType 1 is a line, 2 a rectangle and 3 an ellipse. Any value other than 1 or 3 is
            ' drawn as a rectangle.
            If ObjType = 1 Then  ' in case of line
                ' Width is set again before every draw because the colour handlers replace myPen
                ' with a new pen of width 1.
                myPen.Width = TBPixcelSize.Value
                ' Shows bmp again in case a shape preview copy was the image on display.
                PictureBox1.Image = bmp
                Dim g As Graphics
                g = Graphics.FromImage(bmp)
                ' Lines are drawn straight onto bmp. The start point then moves to the current
                ' point, so the segments chain into one freehand stroke.
                g.DrawLine(myPen, startX, startY, e.X, e.Y)
                g.Dispose()
                startX = e.X
                startY = e.Y
            Else
                myPen.Width = TBPixcelSize.Value
                ' Each move copies the committed canvas, so the shape preview is drawn on the
                ' copy. Earlier previews vanish and bmp stays unchanged until MouseUp.
                bmpnew.Dispose() ' the previous preview copy
                bmpnew = New Bitmap(bmp)
                PictureBox1.Image = bmpnew
                Dim g As Graphics
                g = Graphics.FromImage(bmpnew)
                Dim f As Rectangle
                ' startX and startY are never moved in this branch, so the rectangle always
                ' spans from the MouseDown anchor to the cursor.
                f = New Rectangle(Math.Min(startX, e.X), Math.Min(startY, e.Y), Math.Abs(e.X - startX), Math.Abs(e.Y - startY))
                If ObjType = 3 Then
                    g.DrawEllipse(myPen, f) 'in circle case
                Else
                    g.DrawRectangle(myPen, f) ' in rectangle case
                End If
                g.Dispose()
            End If
        End If
    End Sub

    Private Sub PictureBox1_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseUp
        Dim g As Graphics
        Dim f As Rectangle
        isDrawing = False
        myPen.Width = TBPixcelSize.Value

        ' This commits the final shape onto bmp from the anchor to the release point. For example,
        ' a press at (10,20) and a release at (60,50) give a 50 by 30 shape. Lines need nothing
        ' here because MouseMove already drew them.
        If ObjType = 2 Then ' End of rectangle case draw Rectangle
            g = Graphics.FromImage(bmp)
            f = New Rectangle(Math.Min(startX, e.X), Math.Min(startY, e.Y), Math.Abs(e.X - startX), Math.Abs(e.Y - startY))
            g.DrawRectangle(myPen, f)
            g.Dispose()
            PictureBox1.Image = bmp
        ElseIf ObjType = 3 Then ' End of circle case draw circle
            g = Graphics.FromImage(bmp)
            g.DrawEllipse(myPen, startX, startY, e.X - startX, e.Y - startY)
            g.Dispose()
            PictureBox1.Image = bmp


            'remember line case always draw after mouse move code so in mouse up we
            'dont draw any line , simply having drawn  we should complete our
            'line drawing and start new one again.
        End If
    End Sub

    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        Dim imageStream As System.IO.Stream
        Dim saveDialog As New SaveFileDialog()
        saveDialog.Filter = "Gif Image|*.gif|Bitmap Image|*.Bmp|Jpeg Image|*.jpg"
        saveDialog.Title = "Save MelreRia GDI+ Draw Pad Image File"
        saveDialog.ShowDialog()
        ' FileName stays empty when the dialog is cancelled, so nothing is saved.
        If saveDialog.FileName <> "" Then
            imageStream = saveDialog.OpenFile()
            ' FilterIndex is 1-based and follows the order of the entries in Filter.
            Select Case saveDialog.FilterIndex
                Case 1
                    PictureBox1.Image.Save(imageStream, System.Drawing.Imaging.ImageFormat.Gif)
                Case 2
                    PictureBox1.Image.Save(imageStream, System.Drawing.Imaging.ImageFormat.Bmp)
                Case 3
                    PictureBox1.Image.Save(imageStream, System.Drawing.Imaging.ImageFormat.Jpeg)
            End Select
            imageStream.Close()
        End If
    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' these are in effect globals.
        bmp = New Bitmap(PictureBox1.Width, PictureBox1.Height)
        bmpnew = New Bitmap(PictureBox1.Width, PictureBox1.Height)
        myPen.Width = 1
        Dim g As Graphics
        g = Graphics.FromImage(bmp)
        ' A new Bitmap starts out transparent, so it is filled white before first use.
        g.Clear(Color.White)
        PictureBox1.Image = bmp
        RdRed.Checked = True
        RdLine.Checked = True
        ObjType = 1
    End Sub

    Private Sub RdRed_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RdRed.CheckedChanged
        If RdRed.Checked = True Then
            myPen = New Pen(Color.Red)
        End If
    End Sub

    Private Sub RdBlue_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RdBlue.CheckedChanged
        If RdBlue.Checked = True Then
            myPen = New Pen(Color.Blue)
        End If
    End Sub

    Private Sub RdGreen_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RdGreen.CheckedChanged
        If RdGreen.Checked = True Then
            myPen = New Pen(Color.Green)
        End If
    End Sub

    Private Sub RdRect_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RdRect.CheckedChanged
        If RdRect.Checked = True Then
            ObjType = 2
        End If
    End Sub

    Private Sub RdLine_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RdLine.CheckedChanged
        If RdLine.Checked = True Then
            ObjType = 1
        End If
    End Sub

    Private Sub RdCircle_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RdCircle.CheckedChanged
        If RdCircle.Checked = True Then
            ObjType = 3
        End If
    End Sub

    Private Sub BtnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClear.Click
        ' Shows bmp again in case a preview copy was the image on display, and the clear then
        ' applies to the committed canvas.
        PictureBox1.Image = bmp
        Dim g As Graphics
        g = Graphics.FromImage(bmp)
        g.Clear(Color.White)
    End Sub

    Private Sub btnend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnend.Click
        End
    End Sub
End Class
