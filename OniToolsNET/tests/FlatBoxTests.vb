''' <summary>The flat boxes of 002 and 003 as they are drawn on the screen.</summary>
Public Class FlatBoxTests
    <Fact>
    Public Sub BothBoxesDrawAPlainBorderAndAButtonFilledWithTheirColour()
        ' Being borderless, the form's client area is the whole form, so captured pixel (x, y) is
        ' form pixel (x, y), and the black background isolates the boxes' own colours.
        Using form As New Form With {.BackColor = Color.Black, .FormBorderStyle = FormBorderStyle.None, .Size = New Size(300, 100)}
            Dim boxes As ComboBox() = {New FlatComboBox.FlatComboBox, New FlatDriveBox.FlatDriveBox}
            For i As Integer = 0 To 1
                boxes(i).DropDownStyle = ComboBoxStyle.DropDownList
                boxes(i).ForeColor = Color.White
                boxes(i).BackColor = Color.Black
                ' Box i spans x 10 to 169 and y 10+40i to 30+40i, which places the corners tested
                ' below.
                boxes(i).SetBounds(10, 10 + 40 * i, 160, 21)
                form.Controls.Add(boxes(i))
            Next
            form.Show()
            Dim shot As New Bitmap(form.Width, form.Height)
            Dim deadline As Date = Date.Now.AddSeconds(5)
            ' Painting happens only while messages are pumped, so the screen is captured again
            ' until the first box's button shows SteelBlue at (160, 13) or five seconds pass.
            Do
                Application.DoEvents()
                Using g As Graphics = Graphics.FromImage(shot)
                    g.CopyFromScreen(form.PointToScreen(Point.Empty), Point.Empty, shot.Size)
                End Using
            Loop Until shot.GetPixel(160, 13).ToArgb() = Color.SteelBlue.ToArgb() OrElse Date.Now > deadline
            For i As Integer = 0 To 1
                Dim top As Integer = 10 + 40 * i
                ' The top-left and bottom-right corners take the white ForeColor as border, while
                ' the button inside is SteelBlue though the test sets no such colour.
                Assert.Equal(Color.White.ToArgb(), shot.GetPixel(10, top).ToArgb())
                Assert.Equal(Color.White.ToArgb(), shot.GetPixel(169, top + 20).ToArgb())
                Assert.Equal(Color.SteelBlue.ToArgb(), shot.GetPixel(160, top + 3).ToArgb())
            Next
        End Using
    End Sub
End Class
