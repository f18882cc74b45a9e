''' <summary>Jobs that need no loaded image: start, resize mode, size boxes, bars and close.</summary>
Public Class WindowTests
    Inherits Window

    <Fact>
    Public Sub Start_ShowsDefaultsWithOptionsOffAndTheDashedRule()
        ' The compression bar starts at 74, and every option stays off until images are loaded.
        Assert.Equal(74, form.compression_bar.Value)
        Assert.Equal("74", form.compression_show_lbl.Text)
        Assert.Equal("Scale", form.resize_mode_Cbox.Text)
        For Each off As Control In {form.scale_bar, form.width_tbox, form.height_tbox, form.resize_mode_Cbox, form.compression_bar, form.dont_compress_chkbox}
            Assert.False(off.Enabled, off.Name)
        Next

        ' One row of the form's background holds a rule of dashes from side to side.
        Using drawn As New Bitmap(form.ClientSize.Width, form.ClientSize.Height)
            form.ShapeContainer1.DrawToBitmap(drawn, New Rectangle(Point.Empty, drawn.Size))
            ' Counts, for each row, the pixels darker than brightness 0.3. A dashed rule spans the
            ' form, but its gaps keep the count under 90 percent of the width. Requiring more than
            ' a third rules out short marks.
            Dim dark_counts = Enumerable.Range(0, drawn.Height).Select(Function(y) Enumerable.Range(0, drawn.Width).Count(Function(x) drawn.GetPixel(x, y).GetBrightness() < 0.3))
            Assert.Contains(dark_counts, Function(n) n > drawn.Width / 3 And n < drawn.Width * 0.9)
        End Using
    End Sub

    <Fact>
    Public Sub ResizeMode_CenterAndStretchUseSizeBoxes_ScaleAndSquareTheScaleBar()
        For Each mode As String In {"Center", "Scale", "Square", "Stretch"}
            form.resize_mode_Cbox.SelectedItem = mode
            ' Center and Stretch use the size boxes; Scale and Square use the scale bar instead.
            Dim sized As Boolean = mode = "Center" Or mode = "Stretch"
            Assert.Equal(sized, form.width_tbox.Enabled)
            Assert.Equal(sized, form.height_tbox.Enabled)
            Assert.Equal(Not sized, form.scale_bar.Enabled)
            ' Read through reflection, the private resize_mode field must hold the same string.
            Assert.Equal(mode, Field("resize_mode"))
        Next
    End Sub

    <Fact>
    Public Sub SizeBoxes_LetInOnlyDigitsControlKeysAndDot()
        For Each box As TextBox In {form.width_tbox, form.height_tbox}
            For Each key As Char In "7." & ChrW(8) & "a- "
                Dim press As New KeyPressEventArgs(key)
                Raise(box, "OnKeyPress", press)
                ' Digits, dot and backspace pass. Handled = True means the key is refused.
                Assert.Equal("a- ".Contains(key), press.Handled)
            Next
        Next
    End Sub

    <Fact>
    Public Sub Bars_LabelAndValueFollow()
        form.scale_bar.Value = 50
        ' Setting Value from code raises no Scroll, so OnScroll is called directly.
        Raise(form.scale_bar, "OnScroll", EventArgs.Empty)
        form.compression_bar.Value = 60
        Raise(form.compression_bar, "OnScroll", EventArgs.Empty)

        Assert.Equal("50", form.scale_show_lbl.Text)
        Assert.Equal(50, Field("scale_size"))
        Assert.Equal("60", form.compression_show_lbl.Text)
        ' The private field is a Byte, and a boxed Byte does not equal an Integer 60, hence CByte.
        Assert.Equal(CByte(60), Field("compression_level"))
    End Sub

    <Fact>
    Public Sub Close_ClosesTheWindow()
        form.Close_btn.PerformClick()
        ' The form was opened with Show, so closing it also disposes it.
        Assert.True(form.IsDisposed)
    End Sub
End Class
