''' <summary>
''' Resizes image files chosen in a file dialog and writes each result into a dated folder beside
''' its source, either as a JPEG at a chosen quality or, with compression off, under a .png name.
''' Opening files fills image_names and File_Cbox, and selecting an entry loads that picture into
''' before_image. Preview, Save This and Save All all call save_image, which reads resize_mode,
''' scale_size, compression_level, file_type and the size boxes, then calls Resize_image and either
''' CompressAndSaveImage or a plain Save. Preview reads the written file back into after_image and
''' then deletes the temporary folder. The zoom and drag handlers resize and move the two picture
''' boxes inside the 300 by 220 frame they assume, and after_image follows moves of before_image.
''' </summary>
Public Class ImgConv
    ''' <summary>
    ''' Passed as the open dialog's filter pattern.
    ''' </summary>
    Private picture_types As String = "*.bmp;*.gif;*.jpg;*.png;*.jpeg"
    ''' <summary>
    ''' Overwritten on each save_image call with the source folder, then read back to build the
    ''' output path.
    ''' </summary>
    Private current_library_path As String = ""
    ''' <summary>
    ''' Full path of the entry selected in File_Cbox; it stays empty until a file is selected, which
    ''' keeps Preview and Save This from doing anything.
    ''' </summary>
    Private image_name As String = ""
    ''' <summary>
    ''' Full paths in the order the dialog returned them; each index matches the File_Cbox item
    ''' added in the same loop.
    ''' </summary>
    Private image_names As New List(Of String)
    ''' <summary>
    ''' JPEG Quality value handed to the encoder; it keeps the default 74 until the compression bar
    ''' is scrolled.
    ''' </summary>
    Private compression_level As Byte = 74
    ''' <summary>
    ''' Percentage used only by the Scale and Square resize modes.
    ''' </summary>
    Private scale_size As Integer = 100
    ''' <summary>
    ''' True means no drag is in progress. MouseDown clears it and MouseUp sets it again, and both
    ''' picture boxes share it.
    ''' </summary>
    Private drag As Boolean = True
    ''' <summary>
    ''' Box location minus the cursor's screen position, taken at MouseDown; adding the current
    ''' cursor position gives the box's new location.
    ''' </summary>
    Private mouse_pos As Point
    ''' <summary>
    ''' Must match one of the Case labels in Resize_image, or that function falls through to its
    ''' error branch.
    ''' </summary>
    Private resize_mode As String = "Scale"
    ''' <summary>
    ''' Extension added to every saved file; the compression checkbox switches it.
    ''' </summary>
    Private file_type As String = ".jpg"


    'set default compression and scale values, resize mod
    Private Sub ImgConv_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The bar starts at the field's value, so the label and the field agree before any scroll.
        compression_bar.Value = compression_level
        compression_show_lbl.Text = compression_level

        resize_mode_Cbox.SelectedIndex = 1
        resize_mode = resize_mode_Cbox.SelectedItem

        scale_bar.Enabled = False

    End Sub

    'returns image from file. coded this way because if we do imgage.fromfile(file_path) the file will be locked
    'till iamge.dispose(). The file is read whole and closed; the image keeps the memory stream it
    'still reads from.
    Public Function get_image_from_file(ByVal file_name As String) As Image
        Dim image_stream As New IO.MemoryStream(IO.File.ReadAllBytes(file_name))

        Return Image.FromStream(image_stream)
    End Function

    'resizing and scaling image funcion
    Public Function Resize_image(ByVal source_path As String, ByVal newX As Integer, ByVal newY As Integer, ByVal mode As String, ByVal scale As Integer) As Image

        ' Every Case branch must assign both newBitmap and g, because the code after the Select
        ' disposes g and returns newBitmap.
        Dim newBitmap As Bitmap
        Dim g As Graphics

        ' The source is opened by path here instead of through get_image_from_file; it is disposed
        ' at the end unless it is itself the returned image.
        Dim img As Image = Image.FromFile(source_path)
        Select Case mode
            Case "Center"   'resize by newXnewY and leave the rest of image transperant
                ' Center makes a canvas the size of the original and draws the picture shrunk into
                ' its middle. A size of 0 or 1 means the original size, and larger sizes are
                ' capped at it.
                If newX <= 1 Or newY <= 1 Then
                    newX = img.Width
                    newY = img.Height

                End If

                If newX > img.Width Then
                    newX = img.Width
                End If

                If newY > img.Height Then
                    newY = img.Height
                End If

                newBitmap = New Bitmap(img.Width, img.Height)
                g = Graphics.FromImage(newBitmap)
                g.InterpolationMode = Drawing2D.InterpolationMode.Default
                ' For 800x600 shrunk to 400x300, the picture is drawn at (200,150), which leaves a
                ' 200-pixel band left and right and a 150-pixel band above and below.
                g.DrawImage(img, CInt(img.Width / 2 - newX / 2), CInt(img.Height / 2 - newY / 2), newX, newY)

            Case "Scale"        'resize by the scale % leaving original ratio
                ' 1024x768 at 75 gives 768x576. Int truncates, so 333 at 50 gives 166; a side
                ' never goes below 1, so scale 0 gives 1x1.
                newX = Math.Max(Int(img.Width / 100 * scale), 1)
                newY = Math.Max(Int(img.Height / 100 * scale), 1)

                newBitmap = New Bitmap(newX, newY)
                g = Graphics.FromImage(newBitmap)
                g.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic

                g.DrawImage(img, 0, 0, newX, newY)

            ' Square makes a square canvas as wide as the longer scaled side, at least 1, and
            ' draws the picture at its unscaled size, centred on that square.
            Case "Square"
                'newbitmap = create a square of the longest side of the image at scale %
                'draw image all in the center of it
                newX = Int(img.Width / 100 * scale)
                newY = Int(img.Height / 100 * scale)

                Dim side_size As Integer = Math.Max(Math.Max(newX, newY), 1)

                newBitmap = New Bitmap(side_size, side_size)

                g = Graphics.FromImage(newBitmap)

                newX = Int(img.Width / 2)  'x/2 - X/2
                newY = Int(img.Height / 2)
                side_size = Int(side_size / 2)
                g.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
                g.Clear(Color.Transparent)
                ' At 100%, 800x600 gives side 800, half 400, and a draw at (0,100), so transparent
                ' bands fill the top and bottom. At 50% the side is 400 and the draw is at
                ' (-200,-100), so only the central 400x400 of the unscaled picture lands on the
                ' canvas.
                g.DrawImage(img, side_size - newX, side_size - newY, img.Width, img.Height)

            Case "Stretch"
                ' Stretch uses the box sizes as given, with the same 0-or-1 fallback as Center but
                ' no cap, so it can enlarge and change the aspect ratio.
                If newX <= 1 Or newY <= 1 Then
                    newX = img.Width
                    newY = img.Height
                End If

                newBitmap = New Bitmap(newX, newY)
                g = Graphics.FromImage(newBitmap)
                g.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic

                g.DrawImage(img, 0, 0, newX, newY)

            ' For any other mode text, a message is shown and the loaded image itself is returned;
            ' the Graphics is made only so the shared g.Dispose below has an object.
            Case Else
                MsgBox("Some Resize Error Occured..")
                newBitmap = img
                g = Graphics.FromImage(newBitmap)
        End Select

        g.Dispose()
        ' In the Case Else path img is the result, so it must not be disposed here.
        If Not newBitmap Is img Then img.Dispose()
        Return newBitmap
    End Function

    ''' <summary>
    ''' Returns the first installed GDI+ encoder whose MIME type matches exactly, and throws if
    ''' there is none; here it is only called with image/jpeg.
    ''' </summary>
    Public Function GetCodecInfo(ByVal mimeType As String) As System.Drawing.Imaging.ImageCodecInfo

        Dim i As Integer
        Dim encoders As System.Drawing.Imaging.ImageCodecInfo()

        encoders = System.Drawing.Imaging.ImageCodecInfo.GetImageEncoders()

        For i = 0 To encoders.Length - 1
            If encoders(i).MimeType = mimeType Then

                Return encoders(i)

            End If
        Next i

        Throw New System.ArgumentOutOfRangeException(String.Format("'{0}' not supported", mimeType))
    End Function

    Public Sub CompressAndSaveImage(ByVal img As Drawing.Image, ByVal new_fileName As String, ByVal quality As Long)

        ' A failure in the codec lookup, folder creation or save is raised to save_image, which
        ' shows it.
        'extrace dir path from new_fn
        Dim new_dir_path As String = new_fileName.Substring(0, InStrRev(new_fileName, IO.Path.DirectorySeparatorChar) - 1)

        ' There is one parameter, Quality, so the encoder uses its defaults for everything else.
        ' Higher values keep more detail and give larger files.
        Dim iEParameters As New System.Drawing.Imaging.EncoderParameters(1)
        iEParameters.Param(0) = New System.Drawing.Imaging.EncoderParameter(Drawing.Imaging.Encoder.Quality, quality)

        ' The dated folder may not exist yet, and Save fails on a missing folder, so it is created
        ' first.
        If Not My.Computer.FileSystem.DirectoryExists(new_dir_path) Then
            My.Computer.FileSystem.CreateDirectory(new_dir_path)
        End If

        ' Always written as JPEG, whatever the extension; save_image calls this only when
        ' compression is on, which is when file_type is .jpg.
        img.Save(new_fileName, GetCodecInfo("image/jpeg"), iEParameters)

    End Sub

    ''' <summary>
    ''' Builds "&lt;source folder&gt;\&lt;new_dir&gt;&lt;date&gt;\&lt;name&gt;&lt;file_type&gt;".
    ''' For example, C:\pics\cat.png with "Compressed " and ".jpg" gives C:\pics\Compressed
    ''' dd-MM-yyyy\cat.jpg. The path is returned even when the source is missing and nothing is
    ''' written. A failed save shows its error and returns "".
    ''' </summary>
    Private Function save_image(ByVal old_file_path As String, ByVal new_dir As String) As String
        Dim saved_file_path As String = ""

        ' Day-month-year stamp in the folder name, so all saves on the same day land in the same
        ' folder.
        Dim today As String = Date.Today.ToString("dd-MM-yyyy")

        'create compressed images directroy if it doesnt exists
        current_library_path = old_file_path.Substring(0, InStrRev(old_file_path, IO.Path.DirectorySeparatorChar) - 1)

        ' InStrRev is 1-based, so its result is the 0-based index just after the last separator.
        ' For C:\a\b.jpg it is 5, giving "b.jpg"; the next line cuts at the last dot, giving "b".
        Dim current_file As String = old_file_path.Substring(InStrRev(old_file_path, IO.Path.DirectorySeparatorChar))
        ' The cut is at the last dot, so cat.thumb.png keeps cat.thumb.
        current_file = current_file.Substring(0, InStrRev(current_file, ".") - 1)

        ' new_dir and the date are joined with no separator; the callers pass names that end in a
        ' space.
        saved_file_path = current_library_path + IO.Path.DirectorySeparatorChar + new_dir + today + IO.Path.DirectorySeparatorChar + current_file + file_type

        If My.Computer.FileSystem.FileExists(old_file_path) Then
            Dim full_new_path_dir_str As String

            ' Val reads an empty box as 0, which falls back to the original size. Only Center and
            ' Stretch use the boxes; Scale and Square use scale_size.
            Dim new_image As Image = Resize_image(old_file_path, Val(width_tbox.Text), Val(height_tbox.Text), resize_mode, scale_size)

            ' Errors raised earlier, inside Resize_image, are not routed to save_failed.
            On Error GoTo save_failed

            ' Compression on goes through the JPEG encoder, which creates the folder itself; the
            ' other branch has to create it here.
            If Not dont_compress_chkbox.Checked Then
                CompressAndSaveImage(new_image, saved_file_path, compression_level)
            Else
                full_new_path_dir_str = saved_file_path.Substring(0, InStrRev(saved_file_path, IO.Path.DirectorySeparatorChar) - 1)

                If Not My.Computer.FileSystem.DirectoryExists(full_new_path_dir_str) Then
                    My.Computer.FileSystem.CreateDirectory(full_new_path_dir_str)
                End If

                ' Saved with no format given; for the in-memory bitmaps the four resize modes
                ' build, GDI+ writes PNG data, which matches the .png extension.
                new_image.Save(saved_file_path)
            End If

        End If

        ' The normal return must come before the label so a successful save never runs the error
        ' message.
        Return saved_file_path
' Reached only through On Error; callers treat the returned "" as a failure that has already been
' reported.
save_failed:
        MsgBox("Some Save Error Occurred:" + vbNewLine + Err.Description)
        Return ""
    End Function

    Private Sub preview_btn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles preview_btn.Click
        If image_name <> "" Then
            ' Written to a separate Temp_Compressed folder so previewing never touches the folder
            ' Save uses.
            Dim saved_file_path As String = save_image(image_name, "Temp_Compressed ")
            ' The error has already been shown by save_image.
            If saved_file_path = "" Then Exit Sub
            Dim new_image As Image = get_image_from_file(saved_file_path)

            after_image.Image = new_image

            after_dimensions_lbl.Text = "New: " + new_image.Width.ToString + " x " + new_image.Height.ToString

            If My.Computer.FileSystem.FileExists(saved_file_path) Then
                Dim file_info As New IO.FileInfo(saved_file_path)
                ' Format rounds to a two-decimal string, which is converted back to Double, so
                ' 1536 bytes gives 1.5 and the label shows 1.5 KB.
                Dim kBsize As Double = Format(file_info.Length / 1024, "0.00")
                after_file_size_lbl.Text = "Memory size:  " + kBsize.ToString + " KB"
            End If

            ' This is the picture box's size, which is the current zoom, not the image's pixel
            ' size.
            after_view_lbl.Text = "View zoom: " + after_image.Width.ToString + " x " + after_image.Height.ToString

            ' Width divided by height, so 800x600 shows 1.33 : 1.
            after_aspect_lbl.Text = "Aspect ratio: " + Format(new_image.Width / new_image.Height, "0.00") + " : 1"

            ' Deletes the whole temporary dated folder; the path keeps its trailing separator.
            ' This works only because get_image_from_file has already read and closed the file.
            My.Computer.FileSystem.DeleteDirectory(saved_file_path.Substring(0, InStrRev(saved_file_path, IO.Path.DirectorySeparatorChar)), FileIO.DeleteDirectoryOption.DeleteAllContents)
        End If


    End Sub

    Private Sub save_this_btn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles save_this_btn.Click
        If image_name <> "" Then
            ' Uses the same path building as Preview, but the folder is kept.
            Dim saved_file_path As String = save_image(image_name, "Compressed ")

            If saved_file_path <> "" Then
                ' The substring keeps everything up to and including the last separator, so the
                ' message shows the folder.
                MsgBox("All files has been saved to:" + vbNewLine + saved_file_path.Substring(0, InStrRev(saved_file_path, IO.Path.DirectorySeparatorChar)))
            End If
        End If


    End Sub

    Private Sub save_all_btn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles save_all_btn.Click
        If image_names.Count > 0 Then
            Dim saved_file_path As String = ""

            ' Each file is saved beside its own source, with the settings in effect when the
            ' button is clicked.
            For Each img_fn As String In image_names
                saved_file_path = save_image(img_fn, "Compressed ")
                ' The first failure ends the loop. Files already written stay, and no summary
                ' message appears.
                If saved_file_path = "" Then Exit Sub

            Next

            If saved_file_path <> "" Then
                ' saved_file_path holds the last file's path, so the folder shown is that file's
                ' folder.
                MsgBox("All files has been saved to:" + vbNewLine + saved_file_path.Substring(0, InStrRev(saved_file_path, IO.Path.DirectorySeparatorChar)))
            End If

        End If

    End Sub

    Private Sub open_files_btn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles open_files_btn.Click
        OpenMultyFileDialog.InitialDirectory = "Desktop"
        OpenMultyFileDialog.Title = "Select Image Files"
        OpenMultyFileDialog.Filter = "Image Files|" & picture_types

        ' Cancel returns before anything is cleared, so the previous selection stays loaded.
        If OpenMultyFileDialog.ShowDialog = Windows.Forms.DialogResult.Cancel Then Exit Sub

        Dim selected_files As String() = OpenMultyFileDialog.FileNames

        'clear last selection
        image_names.Clear()
        File_Cbox.Items.Clear()

        For Each fn As String In selected_files
            image_names.Add(fn)
            ' Only the file name is shown; the full path stays at the same index in image_names.
            File_Cbox.Items.Add(fn.Substring(InStrRev(fn, IO.Path.DirectorySeparatorChar)))
        Next

        ' This raises File_Cbox_SelectedIndexChanged, which loads the first picture, so
        ' image_names must already be filled at this point.
        File_Cbox.SelectedIndex = 0

        file_count_lbl.Text = image_names.Count.ToString + " Images Loaded."
        ' The folder is taken from the first file and keeps its trailing separator.
        path_lbl.Text = "Base Directoy: " + image_names.Item(0).Substring(0, InStrRev(image_names.Item(0), IO.Path.DirectorySeparatorChar))

        'enable scale and resize options
        resize_mode_Cbox.Enabled = True

        scale_bar.Enabled = True

        compression_bar.Enabled = True

        dont_compress_chkbox.Enabled = True
    End Sub

    'load other image selected from list
    Private Sub File_Cbox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles File_Cbox.SelectedIndexChanged
        'image_name = selected file index
        image_name = image_names.Item(File_Cbox.SelectedIndex)

        'after selecting file get the image from the image_name to image object
        'that is propertly formatted for coverting
        Dim img_from_file As Image = get_image_from_file(image_name)

        'set before image box to that image
        before_image.Image = img_from_file

        'display the original dimantions in the original dimantions frame
        before_dimensions_lbl.Text = "Oiginal: " + img_from_file.Width.ToString + " x " + img_from_file.Height.ToString

        ' Filling the boxes with the original size means Center and Stretch keep the size unless
        ' the user edits the boxes.
        width_tbox.Text = img_from_file.Width.ToString
        height_tbox.Text = img_from_file.Height.ToString

        ' The size label uses the same two-decimal rounding as in Preview.
        If My.Computer.FileSystem.FileExists(image_name) Then
            Dim file_info As New IO.FileInfo(image_name)
            Dim kBsize As Double = Format(file_info.Length / 1024, "0.00")
            before_file_size_lbl.Text = "Memory size:  " + kBsize.ToString + " KB"
        End If

        ' This shows the picture box's size, which File_Cbox changes do not reset.
        before_view_lbl.Text = "View zoom: " + before_image.Width.ToString + " x " + before_image.Height.ToString
        before_aspect_lbl.Text = "Aspect ratio: " + Format(img_from_file.Width / img_from_file.Height, "0.00") + " : 1"
    End Sub

    Private Sub Close_btn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Close_btn.Click
        Me.Close()
    End Sub

    'limit width anf height textbox to digits only
    Private Sub width_height_tbox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles width_tbox.KeyPress, height_tbox.KeyPress
        ' Only typed keys are filtered. Control characters pass so Backspace works, and a dot is
        ' allowed because save_image reads the boxes with Val.
        If Not Char.IsDigit(e.KeyChar) And Not Char.IsControl(e.KeyChar) And Not e.KeyChar = "." Then
            e.Handled = True
        End If
    End Sub

    Private Sub compression_bar_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles compression_bar.Scroll
        compression_show_lbl.Text = compression_bar.Value
        ' save_image reads the field, not the bar, so the field must be updated on every scroll.
        compression_level = CByte(compression_bar.Value)
    End Sub

    Private Sub scale_bar_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles scale_bar.Scroll
        scale_show_lbl.Text = scale_bar.Value
        ' Read by Resize_image only in Scale and Square modes.
        scale_size = scale_bar.Value

    End Sub

    'image view zoom
    Private Sub zoom_in_btn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles zoom_in_btn.Click
        If Not before_image.Image Is Nothing Then
            ' Each box grows only while it is under 10000x8000; the two boxes are checked and
            ' grown on their own.
            If before_image.Width < 10000 And before_image.Height < 8000 Then
                ' The Integer size is multiplied as a Double and rounded back, so 300 becomes 360.
                before_image.Width *= 1.2
                before_image.Height *= 1.2

                before_view_lbl.Text = "View zoom: " + before_image.Width.ToString + " x " + before_image.Height.ToString
            End If
        End If

        If Not after_image.Image Is Nothing Then
            If after_image.Width < 10000 And after_image.Height < 8000 Then
                after_image.Width *= 1.2
                after_image.Height *= 1.2

                after_view_lbl.Text = "View zoom: " + after_image.Width.ToString + " x " + after_image.Height.ToString
            End If
        End If

    End Sub

    Private Sub zoom_out_btn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles zoom_out_btn.Click
        If Not before_image.Image Is Nothing Then
            ' Shrinking continues while either side is larger than the 300x220 frame.
            ' 0.833333333333 is about 1/1.2, so 360 returns to 300, though rounding can drift over
            ' many steps.
            If before_image.Width > 300 Or before_image.Height > 220 Then
                before_image.Width *= 0.833333333333
                before_image.Height *= 0.833333333333

                before_view_lbl.Text = "View zoom: " + before_image.Width.ToString + " x " + before_image.Height.ToString
            End If

        End If

        If Not after_image.Image Is Nothing Then
            If after_image.Width > 300 Or after_image.Height > 220 Then
                after_image.Width *= 0.833333333333
                after_image.Height *= 0.833333333333

                after_view_lbl.Text = "View zoom: " + after_image.Width.ToString + " x " + after_image.Height.ToString
            End If
        End If

        ' Only after_image is pulled back here. If shrinking left its offset larger than its
        ' overhang past the frame on either axis, both coordinates are set to the overhang values.
        Dim after_size As New Point(after_image.Width, after_image.Height)
        Dim frame_padding As New Point(300, 220)

        If (after_size.X - frame_padding.X) < Math.Abs(after_image.Location.X) Or (after_size.Y - frame_padding.Y) < Math.Abs(after_image.Location.Y) Then
            ' For example, a box 360 wide at X -100 has an overhang of 60, so X becomes -60 and
            ' its right edge meets the frame's right edge.
            after_image.Location = New Point((frame_padding.X - after_size.X), (frame_padding.Y - after_size.Y))
        End If


    End Sub

    Private Sub zoom_zero_btn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles zoom_zero_btn.Click
        If Not before_image.Image Is Nothing Then
            ' Sets the box to the image's pixel size; for after_image that is the resized output's
            ' real size.
            before_image.Width = before_image.Image.Width
            before_image.Height = before_image.Image.Height

            before_view_lbl.Text = "View zoom:: " + before_image.Width.ToString + " x " + before_image.Height.ToString
        End If


        If Not after_image.Image Is Nothing Then
            after_image.Width = after_image.Image.Width
            after_image.Height = after_image.Image.Height

            after_view_lbl.Text = "View zoom: " + after_image.Width.ToString + " x " + after_image.Height.ToString
        End If


    End Sub

    Private Sub fit_window_btn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fit_window_btn.Click
        If Not before_image.Image Is Nothing Then
            ' Sets the box to the frame size and moves it back to the corner.
            before_image.Width = 300
            before_image.Height = 220
            before_image.Location = New Point(1, 1)
            before_view_lbl.Text = "View zoom:: " + before_image.Width.ToString + " x " + before_image.Height.ToString
        End If

        If Not after_image.Image Is Nothing Then
            after_image.Width = 300
            after_image.Height = 220
            after_image.Location = New Point(1, 1)

            after_view_lbl.Text = "View zoom: " + after_image.Width.ToString + " x " + after_image.Height.ToString
        End If
    End Sub


    'draging based the origin pictures offset
    Private Sub before_image_LocationChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles before_image.LocationChanged
        ' after_image follows at the same relative offset, scaled by the size ratio: before 600
        ' wide at X -100 with after 300 wide puts after at -50. Dragging after_image does not move
        ' before_image.
        after_image.Location = New Point(before_image.Location.X * (after_image.Size.Width / before_image.Size.Width), before_image.Location.Y * (after_image.Size.Height / before_image.Size.Height))
    End Sub

    Private Sub before_image_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles before_image.MouseDown
        If drag Then
            ' For a box at (-50,-20) with the cursor at (400,300), this stores (-450,-320); if the
            ' cursor moves to (410,290), MouseMove puts the box at (-40,-30).
            mouse_pos = before_image.Location - Control.MousePosition
            ' The offset is taken only once per drag; another MouseDown before MouseUp keeps the
            ' first offset.
            drag = False
        End If

    End Sub

    Private Sub before_image_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles before_image.MouseUp
        drag = True
    End Sub

    Private Sub before_image_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles before_image.MouseMove
        If Not drag Then
            Dim new_point As Point = mouse_pos + Control.MousePosition

            ' A vertical move is accepted only while the new Y is strictly between 220 minus the
            ' height and 0; for a 264-high box that is -44 to 0. A box no taller than 220 never
            ' moves vertically.
            If new_point.X >= 0 And new_point.Y < 0 And new_point.Y > 220 - before_image.Height Then
                before_image.Location = New Point(before_image.Location.X, new_point.Y)
            End If

            If new_point.X > 300 - before_image.Width And new_point.Y < 0 And new_point.Y > 220 - before_image.Height Then
                before_image.Location = New Point(before_image.Location.X, new_point.Y)
            End If

            ' A horizontal move is accepted only while the new X is strictly between 300 minus the
            ' width and 0. Each accepted move raises LocationChanged, which carries after_image
            ' along.
            If new_point.X < 0 And new_point.X > 300 - before_image.Width And new_point.Y < 0 Then
                before_image.Location = New Point(new_point.X, before_image.Location.Y)
            End If


            If new_point.X < 0 And new_point.X > 300 - before_image.Width And new_point.Y > 220 - before_image.Height Then
                before_image.Location = New Point(new_point.X, before_image.Location.Y)
            End If

        End If

    End Sub

    'copy of before_image_MouseDown
    Private Sub after_image_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles after_image.MouseDown
        If drag Then
            ' Shares mouse_pos and drag with before_image, so only one box can be dragged at a
            ' time.
            mouse_pos = after_image.Location - Control.MousePosition
            drag = False
        End If

    End Sub

    'copy of before_image_MouseUp
    Private Sub after_image_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles after_image.MouseUp
        drag = True
    End Sub

    'copy of before image move
    Private Sub after_image_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles after_image.MouseMove
        ' Uses the same bounds as before_image but with after_image's size. Moving this box does
        ' not move before_image.
        If Not drag Then
            Dim new_point As Point = mouse_pos + Control.MousePosition

            If new_point.X >= 0 And new_point.Y < 0 And new_point.Y > 220 - after_image.Height Then
                after_image.Location = New Point(after_image.Location.X, new_point.Y)
            End If

            If new_point.X > 300 - after_image.Width And new_point.Y < 0 And new_point.Y > 220 - after_image.Height Then
                after_image.Location = New Point(after_image.Location.X, new_point.Y)
            End If

            If new_point.X < 0 And new_point.X > 300 - after_image.Width And new_point.Y < 0 Then
                after_image.Location = New Point(new_point.X, after_image.Location.Y)
            End If


            If new_point.X < 0 And new_point.X > 300 - after_image.Width And new_point.Y > 220 - after_image.Height Then
                after_image.Location = New Point(new_point.X, after_image.Location.Y)
            End If

        End If
    End Sub

    Private Sub resize_mode_Cbox_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles resize_mode_Cbox.SelectedIndexChanged
        ' SelectedItem is converted to String, so the combo's item texts must match Resize_image's
        ' Case labels exactly.
        resize_mode = resize_mode_Cbox.SelectedItem

        ' Indexes 1 and 2 are Scale and Square, which use the scale bar; Center and Stretch use
        ' the size boxes.
        Dim size_boxes_used As Boolean = Not (resize_mode_Cbox.SelectedIndex = 1 Or resize_mode_Cbox.SelectedIndex = 2)

        ' Center and Stretch read the size boxes, while Scale and Square read the scale bar, so
        ' only the controls the chosen mode uses stay enabled.
        width_lbl.Enabled = size_boxes_used
        width_tbox.Enabled = size_boxes_used

        x_lbl.Enabled = size_boxes_used
        height_lbl.Enabled = size_boxes_used

        height_tbox.Enabled = size_boxes_used

        scale_lbl.Enabled = Not size_boxes_used

        scale_bar.Enabled = Not size_boxes_used
        scale_show_lbl.Enabled = Not size_boxes_used

    End Sub

    Private Sub dont_compress_chkbox_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dont_compress_chkbox.CheckedChanged
        ' The extension matches the format each save_image branch writes: JPEG when compressing,
        ' PNG data otherwise.
        file_type = If(dont_compress_chkbox.Checked, ".png", ".jpg")

        Dim compress As Boolean = Not dont_compress_chkbox.Checked
        ' The compression controls are disabled while compression is off, since the plain Save
        ' ignores compression_level.
        compression_lbl.Enabled = compress
        compression_bar.Enabled = compress
        compression_show_lbl.Enabled = compress

    End Sub

End Class
