''' <summary>Jobs on loaded images: open, pick, preview, save, resize, zoom and pan.</summary>
Public Class ImageTests
    Inherits Window

    ''' <summary>
    ''' Builds a path inside the test folder's "Compressed " subfolder, named with the dd-MM-yyyy
    ''' date that Window sets in today. Saved("") ends in a separator, so GetDirectoryName of it
    ''' gives the dated folder itself.
    ''' </summary>
    Private Function Saved(ByVal name As String) As String
        Return Path("Compressed " & today & IO.Path.DirectorySeparatorChar & name)
    End Function

    ''' <summary>
    ''' Rebuilds the label expected for a file: its length in bytes over 1024, rounded to two
    ''' places. For example, 2048 bytes gives "Memory size:  2 KB", with two spaces after the colon.
    ''' </summary>
    Private Function SizeLabel(ByVal file As String) As String
        Return "Memory size:  " & Math.Round(New IO.FileInfo(file).Length / 1024, 2).ToString() & " KB"
    End Function

    ''' <summary>
    ''' The mode has to be selected before the click, because the preview runs with whatever mode
    ''' the box holds at that moment.
    ''' </summary>
    Private Sub Preview(ByVal mode As String)
        form.resize_mode_Cbox.SelectedItem = mode
        form.preview_btn.PerformClick()
    End Sub

    <Fact>
    Public Sub OpenFiles_ListsNamesAndFolder_LoadsTheFirst_EnablesOptions()
        ' Only the first opened file's figures are checked: cat.png is 80 x 60. The list holds
        ' bare names, and the folder appears once in path_lbl with a trailing separator.
        OpenFiles("cat.png", "dog.jpg")

        Assert.Equal("Image Files|*.bmp;*.gif;*.jpg;*.png;*.jpeg", form.OpenMultyFileDialog.Filter)
        Assert.True(form.OpenMultyFileDialog.Multiselect)
        Assert.Equal({"cat.png", "dog.jpg"}, form.File_Cbox.Items.Cast(Of String)())
        Assert.Equal("2 Images Loaded.", form.file_count_lbl.Text)
        Assert.Equal("Base Directoy: " & folder & IO.Path.DirectorySeparatorChar, form.path_lbl.Text)
        Assert.Equal("Oiginal: 80 x 60", form.before_dimensions_lbl.Text)
        ' The control's name is passed as the message, so a failure shows which control stayed
        ' off.
        For Each enabled As Control In {form.resize_mode_Cbox, form.scale_bar, form.compression_bar, form.dont_compress_chkbox}
            Assert.True(enabled.Enabled, enabled.Name)
        Next
    End Sub

    <Fact>
    Public Sub PickFile_ShowsItWithItsFigures_AndResetsTheSizeBoxes()
        ' dog.jpg is opened first and "5" is typed in before cat.png is picked. The 80 and 60 that
        ' follow can therefore come only from the new pick resetting the boxes.
        OpenFiles("dog.jpg", "cat.png")
        form.width_tbox.Text = "5"
        form.File_Cbox.SelectedIndex = 1

        Assert.Equal(New Size(80, 60), form.before_image.Image.Size)
        Assert.Equal("Oiginal: 80 x 60", form.before_dimensions_lbl.Text)
        Assert.Equal(SizeLabel(Path("cat.png")), form.before_file_size_lbl.Text)
        ' The view label follows the PictureBox size, not the image size, so it is read back from
        ' the control.
        Assert.Equal("View zoom: " & form.before_image.Width & " x " & form.before_image.Height, form.before_view_lbl.Text)
        ' 80 / 60 = 1.333..., shown to two places as 1.33.
        Assert.Equal("Aspect ratio: 1.33 : 1", form.before_aspect_lbl.Text)
        Assert.Equal("80", form.width_tbox.Text)
        Assert.Equal("60", form.height_tbox.Text)
    End Sub

    <Fact>
    Public Sub Preview_ShowsTheResultWithItsFigures_AndDeletesTheTemporaryFolder()
        OpenFiles("cat.png")
        form.scale_bar.Value = 50
        ' Setting Value from code does not raise Scroll, so OnScroll is called to make the form
        ' take the new 50.
        Raise(form.scale_bar, "OnScroll", EventArgs.Empty)
        Preview("Scale")

        ' At 50 percent, 80 x 60 becomes 40 x 30.
        Assert.Equal(New Size(40, 30), form.after_image.Image.Size)
        Assert.Equal("New: 40 x 30", form.after_dimensions_lbl.Text)
        Assert.Matches("^Memory size:  [0-9.]+ KB$", form.after_file_size_lbl.Text)
        Assert.Equal("View zoom: " & form.after_image.Width & " x " & form.after_image.Height, form.after_view_lbl.Text)
        Assert.Equal("Aspect ratio: 1.33 : 1", form.after_aspect_lbl.Text)
        ' No folder may remain, neither the temporary one used for the preview nor a dated one.
        Assert.Empty(IO.Directory.GetDirectories(folder))
    End Sub

    <Fact>
    Public Sub SaveThis_WritesAJpegIntoTheDatedFolder_AndNamesIt()
        OpenFiles("cat.png", "dog.jpg")

        Dim text As String = Message(form.save_this_btn)

        ' The message is the text, a newline, then the dated folder with a trailing separator.
        Assert.Equal("All files has been saved to:" & vbNewLine & IO.Path.GetDirectoryName(Saved("cat.jpg")) & IO.Path.DirectorySeparatorChar, text)
        ' An array equal to one path proves Save This wrote only the selected file and nothing
        ' else.
        Assert.Equal({Saved("cat.jpg")}, IO.Directory.GetFiles(IO.Path.GetDirectoryName(Saved(""))))
        Using img As Image = Image.FromFile(Saved("cat.jpg"))
            ' A PNG source comes back as a JPEG of the same 80 x 60 size when no options are
            ' changed.
            Assert.Equal(Imaging.ImageFormat.Jpeg, img.RawFormat)
            Assert.Equal(New Size(80, 60), img.Size)
        End Using
    End Sub

    <Fact>
    Public Sub SaveAll_WritesEveryImage_AndNamesTheLastOnesFolder()
        OpenFiles("cat.png", "dog.jpg")

        Dim text As String = Message(form.save_all_btn)

        ' The message names the folder of the last image saved.
        Assert.EndsWith(IO.Path.GetDirectoryName(Saved("dog.jpg")) & IO.Path.DirectorySeparatorChar, text)
        Assert.True(IO.File.Exists(Saved("cat.jpg")))
        Assert.True(IO.File.Exists(Saved("dog.jpg")))
    End Sub

    <Fact>
    Public Sub DoNotCompress_SavesPngKeepingTheTransparentBorder_AndTurnsQualityOff()
        ' Center with a 40 x 30 frame keeps the 80 x 60 canvas. PNG output keeps the transparent
        ' margin, which JPEG has no alpha to hold.
        OpenFiles("cat.png")
        form.dont_compress_chkbox.Checked = True
        form.resize_mode_Cbox.SelectedItem = "Center"
        form.width_tbox.Text = "40"
        form.height_tbox.Text = "30"

        Message(form.save_this_btn)

        Assert.False(form.compression_bar.Enabled)
        Assert.False(form.compression_lbl.Enabled)
        Using img As New Bitmap(Saved("cat.png"))
            Assert.Equal(Imaging.ImageFormat.Png, img.RawFormat)
            ' (5,5) lies outside the centred 40 x 30 area, which starts at (20,15), while (40,30)
            ' is its red centre.
            Assert.Equal(0, img.GetPixel(5, 5).A)
            Assert.Equal(Color.Red.ToArgb(), img.GetPixel(40, 30).ToArgb())
        End Using
    End Sub

    <Fact>
    Public Sub FailedSave_ShowsTheError_NotTheSavedMessageOrAResult()
        OpenFiles("cat.png")
        ' Plain files take the names of the temporary and dated folders, so creating either folder
        ' fails.
        IO.File.WriteAllText(Path("Temp_Compressed " & today), "")
        IO.File.WriteAllText(Path("Compressed " & today), "")

        For Each button As Button In {form.preview_btn, form.save_this_btn, form.save_all_btn}
            ' All three buttons must report the error instead of the saved message.
            Assert.StartsWith("Some Save Error Occurred:", Message(button))
        Next
        Assert.Null(form.after_image.Image)
    End Sub

    <Fact>
    Public Sub MissingSource_WritesNothing()
        OpenFiles("cat.png")
        ' The file is removed after loading, so the save finds no source.
        IO.File.Delete(Path("cat.png"))

        Message(form.save_this_btn)

        ' No dated folder appears, so nothing was created on the way to a failed read.
        Assert.Empty(IO.Directory.GetDirectories(folder))
    End Sub

    <Fact>
    Public Sub ResizeRules_ThroughPreview()
        OpenFiles("cat.png")
        form.width_tbox.Text = "20"
        form.height_tbox.Text = "10"
        Preview("Stretch")
        ' Stretch uses both boxes as given.
        Assert.Equal("New: 20 x 10", form.after_dimensions_lbl.Text)
        Preview("Center")
        ' Center keeps the original canvas size whatever frame is typed.
        Assert.Equal("New: 80 x 60", form.after_dimensions_lbl.Text)
        Preview("Square")
        ' Square makes a canvas from the longer side, 80.
        Assert.Equal("New: 80 x 80", form.after_dimensions_lbl.Text)
        form.width_tbox.Text = ""
        Preview("Stretch")
        ' An empty width makes Stretch fall back to the original 80 x 60.
        Assert.Equal("New: 80 x 60", form.after_dimensions_lbl.Text)
    End Sub

    <Fact>
    Public Sub Center_ShrinksInsideTheFrame_ClampsToIt_AndFallsBackAtZeroOrOne()
        ' The frame is centred: (80-40)/2 = 20 and (60-30)/2 = 15. Pixel (19,14) falls just
        ' outside it, and (21,16) just inside.
        Using img As Bitmap = form.Resize_image(Path("cat.png"), 40, 30, "Center", 100)
            Assert.Equal(New Size(80, 60), img.Size)
            Assert.Equal(0, img.GetPixel(19, 14).A)
            Assert.Equal(255, img.GetPixel(21, 16).A)
        End Using
        ' A side of 1 or 0 falls back to the whole image. A 500 x 500 frame is clamped to the
        ' canvas. Either way, corner (0,0) is drawn.
        For Each size As Integer() In {New Integer() {1, 30}, New Integer() {40, 0}, New Integer() {500, 500}}
            Using img As Bitmap = form.Resize_image(Path("cat.png"), size(0), size(1), "Center", 100)
                Assert.Equal(255, img.GetPixel(0, 0).A)
            End Using
        Next
    End Sub

    <Fact>
    Public Sub Scale_KeepsTheRatioAndTruncates_Square_CentresTheOriginalSize()
        Using img As Image = form.Resize_image(Path("cat.png"), 0, 0, "Scale", 75)
            ' 80 x 0.75 = 60 and 60 x 0.75 = 45.
            Assert.Equal(New Size(60, 45), img.Size)
        End Using
        Using img As Image = form.Resize_image(Path("dog.jpg"), 0, 0, "Scale", 34)
            ' 40 x 0.34 = 13.6, truncated to 13 rather than rounded to 14.
            Assert.Equal(New Size(13, 13), img.Size)
        End Using
        For Each mode As String In {"Scale", "Square"}
            Using img As Image = form.Resize_image(Path("cat.png"), 0, 0, mode, 0)
                ' Percent 0 still yields a 1 x 1 image instead of an empty one.
                Assert.Equal(New Size(1, 1), img.Size)
            End Using
        Next
        Using img As Bitmap = form.Resize_image(Path("cat.png"), 0, 0, "Square", 100)
            Assert.Equal(New Size(80, 80), img.Size)
            ' The 80 x 60 original sits centred in 80 x 80, so its top is at (80-60)/2 = 10. Row 9
            ' is therefore transparent and row 10 is not.
            Assert.Equal(0, img.GetPixel(40, 9).A)
            Assert.Equal(255, img.GetPixel(40, 10).A)
        End Using
        Using img As Bitmap = form.Resize_image(Path("cat.png"), 0, 0, "Square", 50)
            ' At 50 the canvas is 40 x 40 but the original stays 80 x 60 centred, so it covers
            ' every pixel, including (0,0).
            Assert.Equal(New Size(40, 40), img.Size)
            Assert.Equal(255, img.GetPixel(0, 0).A)
        End Using
    End Sub

    <Fact>
    Public Sub Stretch_DrawsExactly_AndFallsBackAtZeroOrOne()
        ' The exact size is kept, both shrinking 80 to 30 and growing 60 to 70.
        Using img As Image = form.Resize_image(Path("cat.png"), 30, 70, "Stretch", 100)
            Assert.Equal(New Size(30, 70), img.Size)
        End Using
        ' A height of 1 counts as no size, so the original size is used.
        Using img As Image = form.Resize_image(Path("cat.png"), 30, 1, "Stretch", 100)
            Assert.Equal(New Size(80, 60), img.Size)
        End Using
    End Sub

    <Fact>
    Public Sub GetCodecInfo_FindsJpeg_AndRefusesAnUnknownType()
        Assert.Equal("image/jpeg", form.GetCodecInfo("image/jpeg").MimeType)
        ' An unknown MIME type throws ArgumentOutOfRangeException rather than returning Nothing.
        Assert.Throws(Of ArgumentOutOfRangeException)(Function() form.GetCodecInfo("image/none"))
    End Sub

    <Fact>
    Public Sub Zoom_InActualFitOut_OnBothViews()
        OpenFiles("cat.png")
        Preview("Scale")

        form.fit_window_btn.PerformClick()
        For Each view As PictureBox In {form.before_image, form.after_image}
            ' Fit Window puts both boxes at the same 300 x 220 bounds, offset by one pixel.
            Assert.Equal(New Rectangle(1, 1, 300, 220), view.Bounds)
        Next
        form.zoom_in_btn.PerformClick()
        ' One zoom step is x1.2: 300 becomes 360 and 220 becomes 264.
        Assert.Equal(New Size(360, 264), form.before_image.Size)
        Assert.Equal(New Size(360, 264), form.after_image.Size)
        Assert.Equal("View zoom: 360 x 264", form.after_view_lbl.Text)
        form.zoom_out_btn.PerformClick()
        ' Zooming out divides by 1.2, returning exactly to 300 x 220.
        Assert.Equal(New Size(300, 220), form.before_image.Size)
        Assert.Equal("View zoom: 300 x 220", form.before_view_lbl.Text)
        form.zoom_zero_btn.PerformClick()
        ' Actual size sets both boxes to the image's own 80 x 60.
        Assert.Equal(New Size(80, 60), form.before_image.Size)
        Assert.Equal(New Size(80, 60), form.after_image.Size)
    End Sub

    <Fact>
    Public Sub Zoom_StopsAtTheLimitAndAtTheView()
        OpenFiles("cat.png")
        form.before_image.Size = New Size(10000, 100)
        form.zoom_in_btn.PerformClick()
        ' At 10000 wide, zoom in leaves the size unchanged.
        Assert.Equal(New Size(10000, 100), form.before_image.Size)

        form.before_image.Size = New Size(300, 220)
        form.zoom_out_btn.PerformClick()
        ' At the 300 x 220 view size, zoom out goes no smaller.
        Assert.Equal(New Size(300, 220), form.before_image.Size)
    End Sub

    <Fact>
    Public Sub Pan_MovesTheBoxWithinTheView_AndAfterFollows()
        OpenFiles("cat.png")
        Preview("Scale")
        form.fit_window_btn.PerformClick()
        ' The before box is twice the after box in each dimension. This lets the test check that
        ' the after box moves in proportion.
        form.before_image.Size = New Size(600, 440)
        form.after_image.Size = New Size(300, 220)

        Cursor.Position = New Point(500, 400)
        ' The event arguments carry zero coordinates, so the movement must come from
        ' Cursor.Position.
        Raise(form.before_image, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
        Cursor.Position = New Point(400, 360)
        Raise(form.before_image, "OnMouseMove", New MouseEventArgs(MouseButtons.Left, 0, 0, 0, 0))
        Raise(form.before_image, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))

        ' The cursor moved by (-100,-40) from the fitted location (1,1), giving (-99,-39).
        Assert.Equal(New Point(-99, -39), form.before_image.Location)
        ' The after box moves half as far, (-50,-20), since 300/600 = 220/440 = 0.5.
        Assert.Equal(New Point(-50, -20), form.after_image.Location)
    End Sub
End Class
