Imports System.Drawing.Imaging
Imports System.IO

''' <summary>One test a job of Form1, then the rules and error paths that the jobs rest on.</summary>
Public Class Form1Tests
    Private Shared ReadOnly Green3 As Color = Color.FromArgb(0, 150, 0)      ' 3 * 50
    Private Shared ReadOnly White As Color = Color.FromArgb(255, 255, 255)

    ''' <summary>Writes a two-line CSV, picks "*" 2 and opens it through File > Open.</summary>
    Private Shared Sub OpenCsv(ByVal d As Driver)
        ' The first line has ten cells and the second nine, so a cut at the break column shows as
        ' the tenth cell missing. The 6 in column 1 is the one cell whose green passes 255.
        File.WriteAllText("a.csv", "3,6,3,3,3,3,3,3,3,3" & vbLf & "4,4,4,4,4,4,4,4,4" & vbLf)
        ' Index 0 is "*", so each point's size is its cell times the scale of 2.
        CType(d.Member("cboOperator"), ToolStripComboBox).SelectedIndex = 0
        CType(d.Member("txtScale"), ToolStripTextBox).Text = "2"
        ' Dialogs get their answers from the timer's queue, so the file name must be queued before
        ' the click that opens the dialog.
        d.Answer(Path.GetFullPath("a.csv"))
        d.Click("OpenToolStripMenuItem")
    End Sub

    Private Shared Sub AssertColour(ByVal expected As Color, ByVal actual As Color)
        ' This compares packed ARGB values, not Color objects, because Color equality also
        ' compares how the colour was made, so Color.White would not equal FromArgb(255, 255,
        ' 255).
        Assert.Equal(expected.ToArgb(), actual.ToArgb())
    End Sub

    ''' <summary>How many pixels wide the point centred at x, y is.</summary>
    Private Shared Function Width(ByVal map As Bitmap, ByVal x As Integer, ByVal y As Integer) As Integer
        ' This counts the non-white pixels in the 31 pixels from x - 15 to x + 15 on row y. A
        ' point wider than 31 pixels is clipped to 31, and antialiasing can add or take off about
        ' one pixel.
        Return Enumerable.Range(x - 15, 31).Count(Function(i) map.GetPixel(i, y).ToArgb() <> White.ToArgb())
    End Function

    <Fact>
    Public Sub Start_ShowsTheWindowWithItsMenusAndToolStrips()
        Driver.Run(Sub(d)
            Assert.Equal("Splatter", d.Form.Text)
            Assert.Equal({"&File", "Settings", "Tools"}, CType(d.Member("MenuStrip1"), MenuStrip).Items.Cast(Of ToolStripItem).Select(Function(i) i.Text))
            ' These are the defaults before any change: 25 pixels between columns and between
            ' rows, the "/" operator and a scale of 10.
            Assert.Equal({"25", "25", "/", "10"}, {"txtXScale", "txtYScale", "cboOperator", "txtScale"}.Select(Function(n) CType(d.Member(n), ToolStripItem).Text))
            ' Only available items are listed, so items that are hidden from the strip are
            ' skipped.
            Assert.Equal({"&New", "&Open", "&Save", "Move"}, CType(d.Member("ToolStrip2"), ToolStrip).Items.Cast(Of ToolStripItem).Where(Function(i) i.Available).Select(Function(i) i.Text))
        End Sub)
    End Sub

    <Fact>
    Public Sub Open_DrawsEachCellAsAGreenPoint_FadingToWhitePast255_AndAShortLineAsFarAsItGoes()
        Driver.Run(Sub(d)
            OpenCsv(d)
            Dim map As Bitmap = d.Map()
            ' Cell (0, 0) sits at pixel 50, 50. Each column adds the X scale of 25, and each row
            ' adds the Y scale of 25.
            AssertColour(Green3, map.GetPixel(50, 50))
            ' Cell 6 gives 6 * 50 = 300 green. The 45 over 255 goes into red and blue, so the
            ' point turns whiter.
            AssertColour(Color.FromArgb(45, 255, 45), map.GetPixel(75, 50))
            AssertColour(Color.FromArgb(0, 200, 0), map.GetPixel(50, 75))
            AssertColour(Green3, map.GetPixel(250, 50))   ' column 8, the break column
            AssertColour(White, map.GetPixel(275, 50))
            File.WriteAllText("short.csv", "3" & vbLf & "4,4" & vbLf)
            d.Answer(Path.GetFullPath("short.csv"))
            d.Click("OpenToolStripMenuItem")
            ' A line shorter than the others draws its own cells and stops, with no error message.
            Assert.Empty(d.Messages)
            AssertColour(Color.FromArgb(0, 200, 0), d.Map().GetPixel(75, 75))
        End Sub)
    End Sub

    <Fact>
    Public Sub Open_ClearsTheMapFirst_AndReportsAFileThatCannotBeParsed()
        Driver.Run(Sub(d)
            OpenCsv(d)
            File.WriteAllText("bad.csv", "x,y" & vbLf)
            d.Answer(Path.GetFullPath("bad.csv"))
            d.Click("OpenToolStripButton")
            ' This goes through the tool strip button instead of the menu item, and the error
            ' still comes as a single message.
            Assert.Equal({"Error openning file"}, d.Messages)
            ' The point from the earlier open is gone even though the new file failed, so the map
            ' is cleared before the file is read.
            AssertColour(White, d.Map().GetPixel(50, 50))
        End Sub)
    End Sub

    <Fact>
    Public Sub ScaleOperator_CombinesCellAndScaleIntoThePointSize()
        Driver.Run(Sub(d)
            File.WriteAllText("a.csv", "9,0,0,0,0,0,0,0,0" & vbLf)
            CType(d.Member("txtScale"), ToolStripTextBox).Text = "3"
            d.Answer(Path.GetFullPath("a.csv"))
            d.Click("OpenToolStripMenuItem")
            Dim widths As New List(Of Integer)
            For op As Integer = 0 To 3
                CType(d.Member("cboOperator"), ToolStripComboBox).SelectedIndex = op
                ' New clears the map and ToolStripButton4 redraws the file. Without the clear, the
                ' widest earlier point would hide the smaller ones.
                d.Click("NewToolStripButton")
                d.Click("ToolStripButton4")
                widths.Add(Width(d.Map(), 50, 50))
            Next
            ' Each range allows one pixel either way for antialiasing around the exact size.
            Assert.InRange(widths(0), 26, 28)   ' 9 * 3
            Assert.InRange(widths(1), 2, 4)     ' 9 / 3
            Assert.InRange(widths(2), 11, 13)   ' 9 + 3
            Assert.InRange(widths(3), 5, 7)     ' 9 - 3
        End Sub)
    End Sub

    <Fact>
    Public Sub Redraw_DrawsTheFileAsItIsNowWithTheNewScaleOverWhatIsShown_AndNothingBeforeAFileIsOpen()
        Driver.Run(Sub(d)
            ' A redraw before any file has been opened must return without error.
            d.Click("ToolStripButton4")
            OpenCsv(d)
            File.WriteAllText("a.csv", "3,6,3,3,3,3,3,3,3" & vbLf & "4,4,4,4,4,4,4,4,6" & vbLf)
            CType(d.Member("txtXScale"), ToolStripTextBox).Text = "40"
            d.Click("ToolStripButton4")
            Dim map As Bitmap = d.Map()
            ' Column 1 now sits at 50 + 40 = 90 because the X scale changed.
            AssertColour(Color.FromArgb(45, 255, 45), map.GetPixel(90, 50))
            ' The old point at 75 is still there, so a redraw paints over the map without clearing
            ' it first.
            AssertColour(Color.FromArgb(45, 255, 45), map.GetPixel(75, 50))
            ' This is row 1, column 8 at 50 + 8 * 40 = 370. It holds the 6 that was only written
            ' to the file after it was opened, so the redraw reads the file again.
            AssertColour(Color.FromArgb(45, 255, 45), map.GetPixel(370, 75))   ' the new last cell
        End Sub)
    End Sub

    <Fact>
    Public Sub Move_RedrawsFromTheAnsweredPixel_AndANonNumberKeepsWhatIsShown()
        Driver.Run(Sub(d)
            OpenCsv(d)
            ' The answers are the new start x and y. Cell (0, 0) then moves to 100, 80, and the
            ' old position becomes white.
            d.Answer("100", "80")
            d.Click("ToolStripButton1")
            AssertColour(White, d.Map().GetPixel(50, 50))
            AssertColour(Green3, d.Map().GetPixel(100, 80))
            ' A non-number leaves the points where they were drawn.
            d.Answer("left")
            d.Click("ToolStripButton1")
            AssertColour(Green3, d.Map().GetPixel(100, 80))
        End Sub)
    End Sub

    <Fact>
    Public Sub New_ClearsTheMap()
        Driver.Run(Sub(d)
            OpenCsv(d)
            d.Click("NewToolStripButton")
            AssertColour(White, d.Map().GetPixel(50, 50))
        End Sub)
    End Sub

    <Fact>
    Public Sub Save_WritesTheMapInTheFormatOfItsExtension()
        Driver.Run(Sub(d)
            OpenCsv(d)
            ' The second save has an extension that is not a known image type. It comes out as a
            ' bitmap.
            d.Answer(Path.GetFullPath("map.png"), Path.GetFullPath("map.xyz"))
            d.Click("SaveToolStripMenuItem")
            d.Click("SaveToolStripMenuItem")
            Using saved As New Bitmap("map.png")
                Assert.Equal(ImageFormat.Png, saved.RawFormat)
                AssertColour(Green3, saved.GetPixel(50, 50))
            End Using
            Using saved As New Bitmap("map.xyz")
                Assert.Equal(ImageFormat.Bmp, saved.RawFormat)
            End Using
        End Sub)
    End Sub

    <Fact>
    Public Sub SaveButton_WritesTheMapFrom50_50_AndShowsTheMenusAgain_EvenOnCancel()
        Driver.Run(Sub(d)
            OpenCsv(d)
            Dim content As Control = CType(d.Member("ToolStripContainer1"), ToolStripContainer).ContentPanel
            ' The content panel's top moves if the menu or tool strips are hidden. Keeping it the
            ' same shows they are visible again after the save.
            Dim top As Integer = content.Top    ' below the menu and tool strips
            ' Nothing cancels the first save dialog, so that click writes no file.
            d.Answer(Nothing, Path.GetFullPath("button.png"))
            d.Click("SaveToolStripButton")
            Assert.Equal(top, content.Top)
            Assert.False(File.Exists("button.png"))
            d.Click("SaveToolStripButton")
            Assert.Equal(top, content.Top)
            Assert.True(d.Form.MainMenuStrip.Visible AndAlso CType(d.Member("ToolStrip2"), ToolStrip).Visible)
            Using saved As New Bitmap("button.png")
                ' The image starts at map pixel 50, 50, so cell (0, 0) is its top-left pixel.
                AssertColour(Green3, saved.GetPixel(0, 0))
            End Using
        End Sub)
    End Sub

    <Fact>
    Public Sub ColorMultiplier_SetsTheGreenStrength_AndANonNumberResetsItTo5()
        Driver.Run(Sub(d)
            d.Answer("10")
            d.Click("ColorMulToolStripMenuItem")
            OpenCsv(d)
            ' With a multiplier of 10, cell 3 gives 3 * 10 = 30 green.
            AssertColour(Color.FromArgb(0, 30, 0), d.Map().GetPixel(50, 50))
            d.Answer("strong")
            d.Click("ColorMulToolStripMenuItem")
            Assert.Equal({"Invalid Value. Resetting to 5"}, d.Messages)
            d.Click("NewToolStripButton")
            d.Click("ToolStripButton4")
            ' After the reset to 5, the same cell gives 3 * 5 = 15.
            AssertColour(Color.FromArgb(0, 15, 0), d.Map().GetPixel(50, 50))
        End Sub)
    End Sub

    <Fact>
    Public Sub Breaks_RestartRowsAndEndColumns()
        Driver.Run(Sub(d)
            d.Answer("1", "1")
            d.Click("BreakRowAtToolStripMenuItem")
            d.Click("BreakColumnAtToolStripMenuItem")
            OpenCsv(d)
            Dim map As Bitmap = d.Map()
            AssertColour(Color.FromArgb(0, 200, 0), map.GetPixel(75, 50))   ' line 2 over line 1
            AssertColour(White, map.GetPixel(50, 75))
            ' With a column break at 1, only columns 0 and 1 are drawn, so column 2 at pixel 100
            ' stays white.
            AssertColour(White, map.GetPixel(100, 50))
        End Sub)
    End Sub

    <Fact>
    Public Sub StartPixel_MovesLaterDraws()
        Driver.Run(Sub(d)
            ' The start pixel set from the menu applies to draws made later.
            d.Answer("100", "70")
            d.Click("StartImageAtToolStripMenuItem")
            d.Click("StartImageTopAtToolStripMenuItem")
            OpenCsv(d)
            AssertColour(Green3, d.Map().GetPixel(100, 70))
            AssertColour(White, d.Map().GetPixel(50, 50))
        End Sub)
    End Sub

    <Fact>
    Public Sub WriteMultipleImages_WritesTheDrawnPointsToNumberedJpegs_AndRefusesOneOrLess()
        Driver.Run(Sub(d)
            OpenCsv(d)
            d.Click("NewToolStripButton")
            ' An answer of 1 is refused as one or less, and "many" is refused as a non-number.
            ' Each refusal gives one message.
            d.Answer("1", "many", "12")
            d.Click("WriteMultipleImagesToolStripMenuItem")
            d.Click("WriteMultipleImagesToolStripMenuItem")
            Assert.Equal({"Invalid value, please try again", "Invalid value, please try again"}, d.Messages)
            d.Click("WriteMultipleImagesToolStripMenuItem")
            ' Images are written from the drawn points even after New has cleared the map.
            Assert.Equal({"c:\image12.5.jpg"}, Directory.GetFiles(".", "*.jpg").Select(Function(f) Path.GetFileName(f)))
            Using saved As New Bitmap("c:\image12.5.jpg")
                Assert.Equal(ImageFormat.Jpeg, saved.RawFormat)
                ' JPEG is lossy, so the green of 150 is only checked within a range.
                Assert.InRange(saved.GetPixel(50, 50).G, 120, 180)
            End Using
        End Sub)
    End Sub

    <Fact>
    Public Sub ImageNumbering_NamesTheImagesOfEachBlockOfRows_WhichHoldThatBlockAlone()
        Driver.Run(Sub(d)
            ' The three answers go to the three menu items in the order they are clicked.
            d.Answer("1", "3", "20")
            d.Click("IncramentNewRowsByToolStripMenuItem")
            d.Click("IncrementNewRowValuesByToolStripMenuItem")
            d.Click("StartRowIntervalAtToolStripMenuItem")
            OpenCsv(d)
            d.Answer("12")
            d.Click("WriteMultipleImagesToolStripMenuItem")
            Assert.Equal({"c:\image14.jpg", "c:\image17.jpg"}, Directory.GetFiles(".", "*.jpg").Select(Function(f) Path.GetFileName(f)).OrderBy(Function(f) f))
            Using first As New Bitmap("c:\image17.jpg")
                Assert.InRange(first.GetPixel(50, 75).R, 200, 255)   ' line 2, drawn by Open, is cleared away
            End Using
        End Sub)
    End Sub

    <Fact>
    Public Sub Exit_ClosesTheWindow()
        Driver.Run(Sub(d)
            d.Click("ExitToolStripMenuItem")
            ' Exit closes the form, and the closed main form is disposed.
            Assert.True(d.Form.IsDisposed)
        End Sub)
    End Sub
End Class
