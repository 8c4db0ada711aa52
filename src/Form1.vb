Imports System.IO

Public Class Form1
    Dim strfileName As String
    Dim bDrawn As Boolean = False
    Dim intColorMultiplier As Integer = 50 'How white should white be?
    Dim intRowBreakRepeat As Integer = 11
    Dim intColBreakAt As Integer = 8
    Dim intRowIncramentRepeat As Integer = 11
    Dim intRowIncramentValue As Integer = 2
    ''' <summary>
    ''' This is an Object so it can hold the fractional default. The settings menu only ever stores
    ''' whole numbers here.
    ''' </summary>
    Dim intRowIncramentStartValue As Object = 14.5
    Dim strImageBaseName As String = "c:\image"
    Dim translateX As Integer = 50
    Dim translateY As Integer = 50

    <System.Runtime.InteropServices.DllImport("gdi32.dll", EntryPoint:="BitBlt")> _
    Private Shared Function BitBlt(ByVal hdcDest As IntPtr, ByVal nXDest As Integer, ByVal nYDest As Integer, ByVal nWidth As Integer, ByVal nHeight As Integer, _
                                   ByVal hdcSrc As IntPtr, ByVal nXSrc As Integer, ByVal nYSrc As Integer, ByVal dwRop As Integer) As Boolean
    End Function

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

    End Sub


    Private Sub OpenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenToolStripMenuItem.Click
        Getfile()
    End Sub
    Private Sub Getfile()
        Try

            'Fetches file through dialog and passes to parseFile function to work on
            With OpenFileDialog1
                .Filter = "CSV,Comma Seperated Balues(*.csv)|*.csv|All files (*.*)|*.*"
                .FilterIndex = 1
                .Title = "Import File Dialog"
                .FileName = ""
            End With

            If OpenFileDialog1.ShowDialog = System.Windows.Forms.DialogResult.OK Then

                ' Clearing first stops the new file's points from landing on top of the old ones.
                AxMap1.ClearDrawings() 'remove existing image

                strfileName = OpenFileDialog1.FileName
                ParseFile()

            End If
        Catch
            MsgBox("Error openning file", MsgBoxStyle.Critical, "Error")
        End Try
    End Sub
    Private Sub ParseFile(Optional ByVal chunkWrite As Boolean = False)
        'Strip the file dialog to obtain the filename which we have to process

        'do nasty nasty nasty things to datra in order to massage it

        'lol, htis needs to be put on a seperate thread, but it serves its purpose all the same.
        Dim row, col As Double
        row = 0
        col = 0

        'Load our file content

        Dim content As String
        ' Nothing is drawn until a file has been opened.
        If strfileName Is Nothing Then Exit Sub
        Using strStreamReader As New System.IO.StreamReader(strfileName)

            Dim cols() As String
            Dim g As Short
            Dim SplitChar As String = ","
            ' This counts lines read and drives both the row break and the image number step.
            Dim intr As Double = 0
            Dim intImageNum As Double

            intImageNum = intRowIncramentStartValue

            'setup layer
            g = AxMap1.NewDrawing(MapWinGIS.tkDrawReferenceList.dlScreenReferencedList)
            AxMap1.AddLayer(g, True)

            Do
                ' The body runs once before EndOfStream is tested, so the file must contain at least
                ' one line.
                content = strStreamReader.ReadLine()

                'any values?
                cols = content.Split(SplitChar)
                If intr Mod intRowIncramentRepeat = 0 Then
                    intImageNum -= intRowIncramentValue
                End If


                ' Every intRowBreakRepeat lines the row goes back to 0, so each block of lines is
                ' drawn over the same rows as the last; when writing images, the map is cleared first
                ' so that each block's images hold that block alone. intr is a Double, so Mod 0 gives
                ' NaN and a break value of 0 never resets the row.
                If intr Mod intRowBreakRepeat = 0 Then
                    row = 0
                    If chunkWrite Then
                        AxMap1.ClearDrawings()
                        g = AxMap1.NewDrawing(MapWinGIS.tkDrawReferenceList.dlScreenReferencedList)
                    End If
                End If

                ' The loop includes intColBreakAt, so with the default 8 it draws up to 9 fields; a
                ' shorter line draws the fields it has.
                For col = 0 To Math.Min(intColBreakAt, cols.Length - 1)
                    Dim SingleRGB_invert_base10 As Double
                    Dim SingleRGB_base10 As Double 'Holds the intensity of the colour

                    'which format? Kodak or HP? (The formats both vary and this allows us to quickly change RY<->GY is we get it wrong
                    If Not cols(col) = "" Then
                        SingleRGB_base10 = CSng(cols(col))
                    Else
                        SingleRGB_base10 = 0
                    End If


                    '
                    '*************Alter color profile
                    'A) We want to change how strong the color of the cat is. I think 15 is ok.
                    'B) If color strenth is too strong, it takes over into white, so recalc for this.
                    '
                    If Not cols(col).Trim = "" Then


                        SingleRGB_base10 *= intColorMultiplier

                        ' Once the scaled value passes 255 the excess goes into red and blue, fading
                        ' the green towards white. With multiplier 50, a value of 3 gives
                        ' RGB(0,150,0), and 6 gives 300, so RGB(45,300,45). RGB treats anything over
                        ' 255 as 255, so that becomes (45,255,45).
                        If SingleRGB_base10 > 255 Then
                            SingleRGB_invert_base10 = SingleRGB_base10 - 255
                        Else
                            SingleRGB_invert_base10 = 0
                        End If


                        'Draw point on screen.
                        Select Case cboOperator.SelectedIndex
                            Case 0
                                ' Each cell is drawn at x = col * X-Scale + translateX and y = row *
                                ' Y-Scale + translateY in control pixels, e.g. col 2, X-Scale 25,
                                ' translateX 50 gives x = 100. The point size is the cell value
                                ' combined with txtScale by the chosen operator, and the case numbers
                                ' follow the combo items "*", "/", "+", "-".
                                AxMap1.DrawPoint((col * txtXScale.Text) + translateX, (row * txtYScale.Text) + translateY, (cols(col) * txtScale.Text), Convert.ToUInt32(RGB(SingleRGB_invert_base10, SingleRGB_base10, SingleRGB_invert_base10)))
                            Case 1
                                AxMap1.DrawPoint((col * txtXScale.Text) + translateX, (row * txtYScale.Text) + translateY, (cols(col) / txtScale.Text), Convert.ToUInt32(RGB(SingleRGB_invert_base10, SingleRGB_base10, SingleRGB_invert_base10)))
                            Case 2
                                AxMap1.DrawPoint((col * txtXScale.Text) + translateX, (row * txtYScale.Text) + translateY, (CDbl(cols(col)) + CDbl(txtScale.Text)), Convert.ToUInt32(RGB(SingleRGB_invert_base10, SingleRGB_base10, SingleRGB_invert_base10)))
                            Case 3
                                AxMap1.DrawPoint((col * txtXScale.Text) + translateX, (row * txtYScale.Text) + translateY, (CDbl(cols(col)) - CDbl(txtScale.Text)), Convert.ToUInt32(RGB(SingleRGB_invert_base10, SingleRGB_base10, SingleRGB_invert_base10)))
                        End Select

                        If chunkWrite Then
                            ' This runs after every drawn point, not once per row. The name stays the
                            ' same across a block, so each capture overwrites the last and the final
                            ' file holds the whole block.
                            writeImageChunk("jpg", intImageNum)
                        End If

                    End If


                Next
                row = row + 1
                intr += 1

            Loop Until strStreamReader.EndOfStream = True
        End Using
        bDrawn = True

    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click

        Try
            ' If X converts but Y does not, the new X is kept and nothing is redrawn.
            translateX = InputBox("Please specify starting pixel for left corner", "Translate X", translateX)
            translateY = InputBox("Please specify starting pixel for left corner", "Translate Y", translateY)
            AxMap1.ClearDrawings()
            ParseFile()

        Catch ex As Exception

        End Try

    End Sub


    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        AxMap1.ClearDrawings()
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        ' This redraws without clearing, so points are drawn over whatever is already on the map.
        ParseFile()
    End Sub

    Private Sub StartColorToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StartColorToolStripMenuItem.Click
    End Sub

    Private Sub MenuStrip1_ItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles MenuStrip1.ItemClicked

    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Index 1 selects "/", so with the default scale of 10 a value of 5 draws at size 0.5.
        cboOperator.SelectedIndex = 1
        ' Mono lays the tool strip container out again when its top panel shrinks but not when it
        ' grows, so the menu and tool strips that the Save button shows again would stay covered.
        AddHandler ToolStripContainer1.TopToolStripPanel.SizeChanged, Sub() ToolStripContainer1.PerformLayout()
    End Sub

    Private Sub ColorMulToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ColorMulToolStripMenuItem.Click
        Try
            intColorMultiplier = InputBox("Please specify color multiplier . . .", "Color Multiplier", intColorMultiplier)
        Catch
            ' A non-numeric entry, or an empty one from Cancel, fails the conversion. That lands
            ' here and sets 5, not the starting value of 50.
            intColorMultiplier = 5
            MsgBox("Invalid Value. Resetting to 5", MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    Private Sub SaveToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripMenuItem.Click

        Dim ccgView, ccgSave As Graphics 'View and save graphics objects
        Dim ccBmp As Bitmap 'Screenshot bitmap
        Dim ccHdcView, ccHdcSave As IntPtr 'View and save device handles to the GDI drawing surface.

        ccgView = AxMap1.CreateGraphics() 'Get graphcs object of visible Map screen
        ' The bitmap matches the control's client size and takes its resolution from the control's
        ' Graphics.
        ccBmp = New Bitmap(AxMap1.ClientRectangle.Width, AxMap1.ClientRectangle.Height, ccgView) 'Screenshot
        ccgSave = Graphics.FromImage(ccBmp) 'Get graphics from screenshot
        ccHdcView = ccgView.GetHdc()
        ccHdcSave = ccgSave.GetHdc()
        Dim iSaveFile As New SaveFileDialog

        'API call to the GDI32.DLl's BitBlt function (Screenshot)
        BitBlt(ccHdcSave, 0, 0, AxMap1.ClientRectangle.Width, AxMap1.ClientRectangle.Height, _
               ccHdcView, 0, 0, CopyPixelOperation.SourceCopy)

        'Release handles
        ccgView.ReleaseHdc(ccHdcView)
        ' Both device contexts are handed back before the bitmap is used any further.
        ccgSave.ReleaseHdc(ccHdcSave)
        ccgView.Dispose()
        ccgSave.Dispose()

        iSaveFile.Filter = "Bitmap Format (*.bmp)|*.bmp|Emf Format (*.emf)|*.emf|Exif Format (*.exf)|" _
                            & "*.exf|Gif Format (*.gif)|*.gif|Icon Format (*.Ico)|*.Ico|JPeg Format " _
                            & "(*.jpg)|*.jpg|Png Format (*.png)|*.png|Tiff Format (*.tif)|*.tif|" _
                            & "Wmf Format (*.wmf)|*.wmf"

        If iSaveFile.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then
            Dim ccImageFormat As System.Drawing.Imaging.ImageFormat
            Dim ccExtension As String = Path.GetExtension(iSaveFile.FileName)

            'Determine image format from file extension
            Select Case ccExtension

                Case ".bmp"
                    ccImageFormat = System.Drawing.Imaging.ImageFormat.Bmp
                Case ".emf"
                    ccImageFormat = System.Drawing.Imaging.ImageFormat.Emf
                Case ".exf"
                    ccImageFormat = System.Drawing.Imaging.ImageFormat.Exif
                Case ".gif"
                    ccImageFormat = System.Drawing.Imaging.ImageFormat.Gif
                Case ".ico"
                    ccImageFormat = System.Drawing.Imaging.ImageFormat.Icon
                Case ".jpg"
                    ccImageFormat = System.Drawing.Imaging.ImageFormat.Jpeg
                Case ".png"
                    ccImageFormat = System.Drawing.Imaging.ImageFormat.Png
                Case ".tif"
                    ccImageFormat = System.Drawing.Imaging.ImageFormat.Tiff
                Case ".wmf"
                    ccImageFormat = System.Drawing.Imaging.ImageFormat.Wmf
                Case Else
                    ccImageFormat = System.Drawing.Imaging.ImageFormat.Bmp
            End Select

            'Save
            ccBmp.Save(iSaveFile.FileName, ccImageFormat)


        End If
        ccBmp.Dispose()

    End Sub

    Private Sub writeImageChunk(ByVal ext As String, ByVal imgNum As String)


        Dim ccgView, ccgSave As Graphics 'View and save graphics objects
        Dim ccBmp As Bitmap 'Screenshot bitmap
        Dim ccHdcView, ccHdcSave As IntPtr 'View and save device handles to the GDI drawing surface.

        ccgView = AxMap1.CreateGraphics() 'Get graphcs object of visible Map screen
        ccBmp = New Bitmap(AxMap1.ClientRectangle.Width, AxMap1.ClientRectangle.Height, ccgView) 'Screenshot
        ccgSave = Graphics.FromImage(ccBmp) 'Get graphics from screenshot
        ccHdcView = ccgView.GetHdc()
        ccHdcSave = ccgSave.GetHdc()

        'API call to the GDI32.DLl's BitBlt function (Screenshot)
        BitBlt(ccHdcSave, 0, 0, AxMap1.ClientRectangle.Width, AxMap1.ClientRectangle.Height, _
               ccHdcView, 0, 0, CopyPixelOperation.SourceCopy)

        'Release handles
        ccgView.ReleaseHdc(ccHdcView)
        ccgSave.ReleaseHdc(ccHdcSave)
        ccgView.Dispose()
        ccgSave.Dispose()

        Dim ccImageFormat As System.Drawing.Imaging.ImageFormat
        ' The caller passes the extension without its dot, and it is mapped the same way as in the
        ' save dialog.
        Dim ccExtension As String = "." & ext

        Select Case ccExtension

            Case ".bmp"
                ccImageFormat = System.Drawing.Imaging.ImageFormat.Bmp
            Case ".emf"
                ccImageFormat = System.Drawing.Imaging.ImageFormat.Emf
            Case ".exf"
                ccImageFormat = System.Drawing.Imaging.ImageFormat.Exif
            Case ".gif"
                ccImageFormat = System.Drawing.Imaging.ImageFormat.Gif
            Case ".ico"
                ccImageFormat = System.Drawing.Imaging.ImageFormat.Icon
            Case ".jpg"
                ccImageFormat = System.Drawing.Imaging.ImageFormat.Jpeg
            Case ".png"
                ccImageFormat = System.Drawing.Imaging.ImageFormat.Png
            Case ".tif"
                ccImageFormat = System.Drawing.Imaging.ImageFormat.Tiff
            Case ".wmf"
                ccImageFormat = System.Drawing.Imaging.ImageFormat.Wmf
            Case Else
                ccImageFormat = System.Drawing.Imaging.ImageFormat.Bmp
        End Select


        ' This builds names such as c:\image12.5.jpg from the Double passed in as text.
        ccBmp.Save(strImageBaseName & imgNum & "." & ext, ccImageFormat)
        ccBmp.Dispose()


    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub WriteMultipleImagesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WriteMultipleImagesToolStripMenuItem.Click


        'Get input from user as to where it wants a break at
        Dim intImage As Integer
        ' The entry is reduced by one and kept as the row break for every later draw, e.g.
        ' entering 12 breaks every 11 lines. Any entry of 1 or less, a non-number or Cancel is refused.
        intImage = Val(InputBox("At which row would you like to create a new image ", "chunk", intRowBreakRepeat))
        intImage -= 1
        If intImage > 0 Then

            'Run through rows between, printing records at each increment
            intRowBreakRepeat = intImage

            'Save the image
            ParseFile(True)

        Else
            MsgBox("Invalid value, please try again")
        End If


    End Sub

    Private Sub BreakRowAtToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BreakRowAtToolStripMenuItem.Click
        Try
            intRowBreakRepeat = InputBox("Please enter interval number at which you want to break (current seting displayed)", "Row break", intRowBreakRepeat)
        Catch

        End Try
    End Sub

    Private Sub BreakColumnAtToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BreakColumnAtToolStripMenuItem.Click
        Try
            intColBreakAt = InputBox("Please enter interval number at which you want to break (current seting displayed)", "Column break", intColBreakAt)
        Catch

        End Try
    End Sub

    Private Sub IncramentNewRowsByToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IncramentNewRowsByToolStripMenuItem.Click
        Try
            intRowIncramentRepeat = InputBox("Please enter interval number at which you want to add to a row (current seting displayed)", "Row incrament break", intRowIncramentRepeat)
        Catch

        End Try
    End Sub

    Private Sub IncrementNewRowValuesByToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IncrementNewRowValuesByToolStripMenuItem.Click
        Try
            intRowIncramentValue = InputBox("Please enter each rows breaks interval value (current seting displayed)", "Row incrament break", intRowIncramentValue)
        Catch

        End Try
    End Sub

    Private Sub StartRowIntervalAtToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StartRowIntervalAtToolStripMenuItem.Click
        Try
            ' CInt rounds half to even, so entering 14.5 stores 14. After this the start value is
            ' always a whole number.
            intRowIncramentStartValue = CInt(InputBox("Please enter each rows breaks interval value (current seting displayed)", "Row incrament break", intRowIncramentStartValue))
        Catch

        End Try
    End Sub

    Private Sub StartImageAtToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StartImageAtToolStripMenuItem.Click
        Try
            translateX = InputBox("Please specify starting pixel for top corner", "Translate X", translateX)
        Catch ex As Exception

        End Try

    End Sub

    Private Sub StartImageTopAtToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StartImageTopAtToolStripMenuItem.Click
        Try
            translateY = InputBox("Please specify starting pixel for left corner", "Translate X", translateY)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub ToolStrip2_ItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles ToolStrip2.ItemClicked

    End Sub

    Private Sub SaveToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripButton.Click


        'save the image

        Dim ccgView, ccgSave As Graphics 'View and save graphics objects
        Dim ccBmp As Bitmap 'Screenshot bitmap
        Dim ccHdcView, ccHdcSave As IntPtr 'View and save device handles to the GDI drawing surface.

        ccgView = AxMap1.CreateGraphics() 'Get graphcs object of visible Map screen
        ccBmp = New Bitmap(AxMap1.ClientRectangle.Width, AxMap1.ClientRectangle.Height, ccgView) 'Screenshot
        ccgSave = Graphics.FromImage(ccBmp) 'Get graphics from screenshot
        ccHdcView = ccgView.GetHdc()
        ccHdcSave = ccgSave.GetHdc()
        Dim iSaveFile As New SaveFileDialog


        'Hide things we don't want on image
        ToolsToolStripMenuItem.Visible = False
        ToolStrip1.Visible = False
        ToolStrip2.Visible = False
        MainMenuStrip.Visible = False

        'API call to the GDI32.DLl's BitBlt function (Screenshot)
        BitBlt(ccHdcSave, 0, 0, AxMap1.ClientRectangle.Width, AxMap1.ClientRectangle.Height, _
               ccHdcView, 50, 50, CopyPixelOperation.SourceCopy)

        'Release handles
        ccgView.ReleaseHdc(ccHdcView)
        ccgSave.ReleaseHdc(ccHdcSave)
        ccgView.Dispose()
        ccgSave.Dispose()

        iSaveFile.Filter = "Bitmap Format (*.bmp)|*.bmp|Emf Format (*.emf)|*.emf|Exif Format (*.exf)|" _
                            & "*.exf|Gif Format (*.gif)|*.gif|Icon Format (*.Ico)|*.Ico|JPeg Format " _
                            & "(*.jpg)|*.jpg|Png Format (*.png)|*.png|Tiff Format (*.tif)|*.tif|" _
                            & "Wmf Format (*.wmf)|*.wmf"

        If iSaveFile.ShowDialog(Me) <> System.Windows.Forms.DialogResult.OK Then
            ToolsToolStripMenuItem.Visible = True
            ToolStrip1.Visible = True
            ToolStrip2.Visible = True
            MainMenuStrip.Visible = True
            ccBmp.Dispose()
            Exit Sub
        End If


        Dim ccImageFormat As System.Drawing.Imaging.ImageFormat
        Dim ccExtension As String = Path.GetExtension(iSaveFile.FileName)

        Select Case ccExtension

            Case ".bmp"
                ccImageFormat = System.Drawing.Imaging.ImageFormat.Bmp
            Case ".emf"
                ccImageFormat = System.Drawing.Imaging.ImageFormat.Emf
            Case ".exf"
                ccImageFormat = System.Drawing.Imaging.ImageFormat.Exif
            Case ".gif"
                ccImageFormat = System.Drawing.Imaging.ImageFormat.Gif
            Case ".ico"
                ccImageFormat = System.Drawing.Imaging.ImageFormat.Icon
            Case ".jpg"
                ccImageFormat = System.Drawing.Imaging.ImageFormat.Jpeg
            Case ".png"
                ccImageFormat = System.Drawing.Imaging.ImageFormat.Png
            Case ".tif"
                ccImageFormat = System.Drawing.Imaging.ImageFormat.Tiff
            Case ".wmf"
                ccImageFormat = System.Drawing.Imaging.ImageFormat.Wmf
            Case Else
                ccImageFormat = System.Drawing.Imaging.ImageFormat.Bmp
        End Select


        ccBmp.Save(iSaveFile.FileName, ccImageFormat)
        ccBmp.Dispose()

        'Put the menu items back again
        ToolsToolStripMenuItem.Visible = True
        ToolStrip1.Visible = True
        ToolStrip2.Visible = True
        MainMenuStrip.Visible = True

    End Sub

    Private Sub NewToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewToolStripButton.Click
        AxMap1.ClearDrawings()
    End Sub

    Private Sub OpenToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenToolStripButton.Click
        Getfile()
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
End Class
