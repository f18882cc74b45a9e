<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ImgConv
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ImgConv))
        Me.after_image = New System.Windows.Forms.PictureBox()
        Me.before_image = New System.Windows.Forms.PictureBox()
        Me.compression_lbl = New System.Windows.Forms.Label()
        Me.save_all_btn = New System.Windows.Forms.Button()
        Me.compression_bar = New System.Windows.Forms.TrackBar()
        Me.Close_btn = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.open_files_btn = New System.Windows.Forms.Button()
        Me.preview_btn = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.compression_show_lbl = New System.Windows.Forms.Label()
        Me.scale_lbl = New System.Windows.Forms.Label()
        Me.scale_show_lbl = New System.Windows.Forms.Label()
        Me.scale_bar = New System.Windows.Forms.TrackBar()
        Me.zoom_in_btn = New System.Windows.Forms.Button()
        Me.zoom_out_btn = New System.Windows.Forms.Button()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.before_file_size_lbl = New System.Windows.Forms.Label()
        Me.after_file_size_lbl = New System.Windows.Forms.Label()
        Me.before_dimensions_lbl = New System.Windows.Forms.Label()
        Me.after_dimensions_lbl = New System.Windows.Forms.Label()
        Me.width_tbox = New System.Windows.Forms.TextBox()
        Me.height_tbox = New System.Windows.Forms.TextBox()
        Me.OpenMultyFileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.zoom_zero_btn = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.before_view_lbl = New System.Windows.Forms.Label()
        Me.after_view_lbl = New System.Windows.Forms.Label()
        Me.File_Cbox = New System.Windows.Forms.ComboBox()
        Me.save_this_btn = New System.Windows.Forms.Button()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.file_count_lbl = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.path_lbl = New System.Windows.Forms.ToolStripStatusLabel()
        Me.height_lbl = New System.Windows.Forms.Label()
        Me.width_lbl = New System.Windows.Forms.Label()
        Me.x_lbl = New System.Windows.Forms.Label()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.before_aspect_lbl = New System.Windows.Forms.Label()
        Me.after_aspect_lbl = New System.Windows.Forms.Label()
        Me.fit_window_btn = New System.Windows.Forms.Button()
        Me.resize_mode_Cbox = New System.Windows.Forms.ComboBox()
        Me.dont_compress_chkbox = New System.Windows.Forms.CheckBox()
        Me.ToolTips = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.after_image, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.before_image, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.compression_bar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.scale_bar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'after_image
        '
        Me.after_image.BackColor = System.Drawing.Color.Transparent
        Me.after_image.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.after_image.Location = New System.Drawing.Point(1, 1)
        Me.after_image.Name = "after_image"
        Me.after_image.Size = New System.Drawing.Size(300, 220)
        Me.after_image.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.after_image.TabIndex = 0
        Me.after_image.TabStop = False
        '
        'before_image
        '
        Me.before_image.BackColor = System.Drawing.Color.Transparent
        Me.before_image.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.before_image.Location = New System.Drawing.Point(1, 1)
        Me.before_image.Name = "before_image"
        Me.before_image.Size = New System.Drawing.Size(300, 220)
        Me.before_image.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.before_image.TabIndex = 0
        Me.before_image.TabStop = False
        Me.before_image.Tag = ""
        '
        'compression_lbl
        '
        Me.compression_lbl.AutoSize = True
        Me.compression_lbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.compression_lbl.Location = New System.Drawing.Point(362, 418)
        Me.compression_lbl.Name = "compression_lbl"
        Me.compression_lbl.Size = New System.Drawing.Size(52, 16)
        Me.compression_lbl.TabIndex = 1
        Me.compression_lbl.Text = "Quality:"
        '
        'save_all_btn
        '
        Me.save_all_btn.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.save_all_btn.Location = New System.Drawing.Point(259, 456)
        Me.save_all_btn.Name = "save_all_btn"
        Me.save_all_btn.Size = New System.Drawing.Size(75, 23)
        Me.save_all_btn.TabIndex = 2
        Me.save_all_btn.Text = "Save All"
        Me.save_all_btn.UseVisualStyleBackColor = True
        '
        'compression_bar
        '
        Me.compression_bar.AutoSize = False
        Me.compression_bar.Enabled = False
        Me.compression_bar.Location = New System.Drawing.Point(425, 413)
        Me.compression_bar.Maximum = 100
        Me.compression_bar.Name = "compression_bar"
        Me.compression_bar.Size = New System.Drawing.Size(210, 26)
        Me.compression_bar.SmallChange = 5
        Me.compression_bar.TabIndex = 3
        Me.compression_bar.TickFrequency = 10
        Me.compression_bar.Value = 74
        '
        'Close_btn
        '
        Me.Close_btn.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Close_btn.Location = New System.Drawing.Point(340, 456)
        Me.Close_btn.Name = "Close_btn"
        Me.Close_btn.Size = New System.Drawing.Size(75, 23)
        Me.Close_btn.TabIndex = 2
        Me.Close_btn.Text = "Close"
        Me.Close_btn.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft YaHei", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(319, 43)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(43, 22)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "--->"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft YaHei", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(132, 8)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(60, 21)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "Before"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft YaHei", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(490, 8)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(48, 21)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "After"
        '
        'open_files_btn
        '
        Me.open_files_btn.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.open_files_btn.Location = New System.Drawing.Point(214, 262)
        Me.open_files_btn.Name = "open_files_btn"
        Me.open_files_btn.Size = New System.Drawing.Size(100, 23)
        Me.open_files_btn.TabIndex = 2
        Me.open_files_btn.Text = "Open Files"
        Me.open_files_btn.UseVisualStyleBackColor = True
        '
        'preview_btn
        '
        Me.preview_btn.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.preview_btn.Location = New System.Drawing.Point(566, 262)
        Me.preview_btn.Name = "preview_btn"
        Me.preview_btn.Size = New System.Drawing.Size(100, 23)
        Me.preview_btn.TabIndex = 2
        Me.preview_btn.Text = "Preview"
        Me.preview_btn.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Gray
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.before_image)
        Me.Panel1.Location = New System.Drawing.Point(10, 32)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(304, 224)
        Me.Panel1.TabIndex = 5
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Gray
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.after_image)
        Me.Panel2.Location = New System.Drawing.Point(362, 32)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(304, 224)
        Me.Panel2.TabIndex = 6
        '
        'compression_show_lbl
        '
        Me.compression_show_lbl.AutoSize = True
        Me.compression_show_lbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.compression_show_lbl.Location = New System.Drawing.Point(637, 418)
        Me.compression_show_lbl.Name = "compression_show_lbl"
        Me.compression_show_lbl.Size = New System.Drawing.Size(22, 16)
        Me.compression_show_lbl.TabIndex = 1
        Me.compression_show_lbl.Text = "74"
        '
        'scale_lbl
        '
        Me.scale_lbl.AutoSize = True
        Me.scale_lbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.scale_lbl.Location = New System.Drawing.Point(10, 418)
        Me.scale_lbl.Name = "scale_lbl"
        Me.scale_lbl.Size = New System.Drawing.Size(64, 16)
        Me.scale_lbl.TabIndex = 1
        Me.scale_lbl.Text = "Scale % :"
        '
        'scale_show_lbl
        '
        Me.scale_show_lbl.AutoSize = True
        Me.scale_show_lbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.scale_show_lbl.Location = New System.Drawing.Point(285, 418)
        Me.scale_show_lbl.Name = "scale_show_lbl"
        Me.scale_show_lbl.Size = New System.Drawing.Size(29, 16)
        Me.scale_show_lbl.TabIndex = 1
        Me.scale_show_lbl.Text = "100"
        '
        'scale_bar
        '
        Me.scale_bar.AutoSize = False
        Me.scale_bar.Enabled = False
        Me.scale_bar.Location = New System.Drawing.Point(74, 413)
        Me.scale_bar.Maximum = 150
        Me.scale_bar.Name = "scale_bar"
        Me.scale_bar.Size = New System.Drawing.Size(210, 26)
        Me.scale_bar.TabIndex = 3
        Me.scale_bar.TickFrequency = 10
        Me.scale_bar.Value = 100
        '
        'zoom_in_btn
        '
        Me.zoom_in_btn.Font = New System.Drawing.Font("Microsoft YaHei", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.zoom_in_btn.Location = New System.Drawing.Point(321, 103)
        Me.zoom_in_btn.Margin = New System.Windows.Forms.Padding(0)
        Me.zoom_in_btn.Name = "zoom_in_btn"
        Me.zoom_in_btn.Size = New System.Drawing.Size(33, 25)
        Me.zoom_in_btn.TabIndex = 2
        Me.zoom_in_btn.Text = "+"
        Me.zoom_in_btn.UseCompatibleTextRendering = True
        Me.zoom_in_btn.UseVisualStyleBackColor = True
        '
        'zoom_out_btn
        '
        Me.zoom_out_btn.Font = New System.Drawing.Font("Microsoft YaHei", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.zoom_out_btn.Location = New System.Drawing.Point(321, 178)
        Me.zoom_out_btn.Margin = New System.Windows.Forms.Padding(0)
        Me.zoom_out_btn.Name = "zoom_out_btn"
        Me.zoom_out_btn.Size = New System.Drawing.Size(33, 25)
        Me.zoom_out_btn.TabIndex = 2
        Me.zoom_out_btn.Text = "-"
        Me.zoom_out_btn.UseCompatibleTextRendering = True
        Me.zoom_out_btn.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(317, 83)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(43, 16)
        Me.Label10.TabIndex = 1
        Me.Label10.Text = "Zoom"
        '
        'OpenFileDialog
        '
        Me.OpenFileDialog.FileName = """."""
        '
        'before_file_size_lbl
        '
        Me.before_file_size_lbl.AutoSize = True
        Me.before_file_size_lbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.before_file_size_lbl.Location = New System.Drawing.Point(10, 287)
        Me.before_file_size_lbl.Name = "before_file_size_lbl"
        Me.before_file_size_lbl.Size = New System.Drawing.Size(84, 16)
        Me.before_file_size_lbl.TabIndex = 1
        Me.before_file_size_lbl.Text = "Memory size"
        '
        'after_file_size_lbl
        '
        Me.after_file_size_lbl.AutoSize = True
        Me.after_file_size_lbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.after_file_size_lbl.Location = New System.Drawing.Point(362, 287)
        Me.after_file_size_lbl.Name = "after_file_size_lbl"
        Me.after_file_size_lbl.Size = New System.Drawing.Size(84, 16)
        Me.after_file_size_lbl.TabIndex = 1
        Me.after_file_size_lbl.Text = "Memory size"
        '
        'before_dimensions_lbl
        '
        Me.before_dimensions_lbl.AutoSize = True
        Me.before_dimensions_lbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.before_dimensions_lbl.Location = New System.Drawing.Point(10, 263)
        Me.before_dimensions_lbl.Name = "before_dimensions_lbl"
        Me.before_dimensions_lbl.Size = New System.Drawing.Size(120, 16)
        Me.before_dimensions_lbl.TabIndex = 1
        Me.before_dimensions_lbl.Text = "Dimensions: W x H"
        '
        'after_dimensions_lbl
        '
        Me.after_dimensions_lbl.AutoSize = True
        Me.after_dimensions_lbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.after_dimensions_lbl.Location = New System.Drawing.Point(362, 263)
        Me.after_dimensions_lbl.Name = "after_dimensions_lbl"
        Me.after_dimensions_lbl.Size = New System.Drawing.Size(120, 16)
        Me.after_dimensions_lbl.TabIndex = 1
        Me.after_dimensions_lbl.Text = "Dimensions: W x H"
        '
        'width_tbox
        '
        Me.width_tbox.Enabled = False
        Me.width_tbox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.width_tbox.Location = New System.Drawing.Point(136, 388)
        Me.width_tbox.MaxLength = 4
        Me.width_tbox.Name = "width_tbox"
        Me.width_tbox.Size = New System.Drawing.Size(50, 22)
        Me.width_tbox.TabIndex = 4
        '
        'height_tbox
        '
        Me.height_tbox.Enabled = False
        Me.height_tbox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.height_tbox.Location = New System.Drawing.Point(264, 388)
        Me.height_tbox.MaxLength = 4
        Me.height_tbox.Name = "height_tbox"
        Me.height_tbox.Size = New System.Drawing.Size(50, 22)
        Me.height_tbox.TabIndex = 4
        '
        'OpenMultyFileDialog
        '
        Me.OpenMultyFileDialog.FileName = """."""
        Me.OpenMultyFileDialog.Multiselect = True
        '
        'zoom_zero_btn
        '
        Me.zoom_zero_btn.Font = New System.Drawing.Font("Microsoft YaHei", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.zoom_zero_btn.Location = New System.Drawing.Point(321, 128)
        Me.zoom_zero_btn.Margin = New System.Windows.Forms.Padding(0)
        Me.zoom_zero_btn.Name = "zoom_zero_btn"
        Me.zoom_zero_btn.Size = New System.Drawing.Size(33, 25)
        Me.zoom_zero_btn.TabIndex = 2
        Me.zoom_zero_btn.Text = "<>"
        Me.zoom_zero_btn.UseCompatibleTextRendering = True
        Me.zoom_zero_btn.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft YaHei", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(319, 223)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(43, 22)
        Me.Label5.TabIndex = 1
        Me.Label5.Text = "--->"
        '
        'before_view_lbl
        '
        Me.before_view_lbl.AutoSize = True
        Me.before_view_lbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.before_view_lbl.Location = New System.Drawing.Point(10, 311)
        Me.before_view_lbl.Name = "before_view_lbl"
        Me.before_view_lbl.Size = New System.Drawing.Size(73, 16)
        Me.before_view_lbl.TabIndex = 1
        Me.before_view_lbl.Text = "View zoom"
        '
        'after_view_lbl
        '
        Me.after_view_lbl.AutoSize = True
        Me.after_view_lbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.after_view_lbl.Location = New System.Drawing.Point(362, 311)
        Me.after_view_lbl.Name = "after_view_lbl"
        Me.after_view_lbl.Size = New System.Drawing.Size(73, 16)
        Me.after_view_lbl.TabIndex = 1
        Me.after_view_lbl.Text = "View zoom"
        '
        'File_Cbox
        '
        Me.File_Cbox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.File_Cbox.DropDownWidth = 200
        Me.File_Cbox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.File_Cbox.FormattingEnabled = True
        Me.File_Cbox.Location = New System.Drawing.Point(214, 290)
        Me.File_Cbox.Name = "File_Cbox"
        Me.File_Cbox.Size = New System.Drawing.Size(100, 24)
        Me.File_Cbox.TabIndex = 9
        '
        'save_this_btn
        '
        Me.save_this_btn.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.save_this_btn.Location = New System.Drawing.Point(566, 291)
        Me.save_this_btn.Name = "save_this_btn"
        Me.save_this_btn.Size = New System.Drawing.Size(100, 23)
        Me.save_this_btn.TabIndex = 10
        Me.save_this_btn.Text = "Save This"
        Me.save_this_btn.UseVisualStyleBackColor = True
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.file_count_lbl, Me.ToolStripStatusLabel1, Me.path_lbl})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 484)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(674, 22)
        Me.StatusStrip1.TabIndex = 11
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'file_count_lbl
        '
        Me.file_count_lbl.Name = "file_count_lbl"
        Me.file_count_lbl.Size = New System.Drawing.Size(10, 17)
        Me.file_count_lbl.Text = " "
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(16, 17)
        Me.ToolStripStatusLabel1.Text = " | "
        '
        'path_lbl
        '
        Me.path_lbl.Name = "path_lbl"
        Me.path_lbl.Size = New System.Drawing.Size(10, 17)
        Me.path_lbl.Text = " "
        '
        'height_lbl
        '
        Me.height_lbl.AutoSize = True
        Me.height_lbl.Enabled = False
        Me.height_lbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.height_lbl.Location = New System.Drawing.Point(214, 391)
        Me.height_lbl.Margin = New System.Windows.Forms.Padding(0)
        Me.height_lbl.Name = "height_lbl"
        Me.height_lbl.Size = New System.Drawing.Size(50, 16)
        Me.height_lbl.TabIndex = 7
        Me.height_lbl.Text = "Height:"
        '
        'width_lbl
        '
        Me.width_lbl.AutoSize = True
        Me.width_lbl.Enabled = False
        Me.width_lbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.width_lbl.Location = New System.Drawing.Point(91, 391)
        Me.width_lbl.Margin = New System.Windows.Forms.Padding(0)
        Me.width_lbl.Name = "width_lbl"
        Me.width_lbl.Size = New System.Drawing.Size(45, 16)
        Me.width_lbl.TabIndex = 7
        Me.width_lbl.Text = "Width:"
        '
        'x_lbl
        '
        Me.x_lbl.AutoSize = True
        Me.x_lbl.Enabled = False
        Me.x_lbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.x_lbl.Location = New System.Drawing.Point(197, 391)
        Me.x_lbl.Name = "x_lbl"
        Me.x_lbl.Size = New System.Drawing.Size(14, 16)
        Me.x_lbl.TabIndex = 7
        Me.x_lbl.Text = "x"
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape1})
        Me.ShapeContainer1.Size = New System.Drawing.Size(674, 506)
        Me.ShapeContainer1.TabIndex = 12
        Me.ShapeContainer1.TabStop = False
        '
        'LineShape1
        '
        Me.LineShape1.BorderStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.LineShape1.Enabled = False
        Me.LineShape1.Name = "LineShape1"
        Me.LineShape1.X1 = 10
        Me.LineShape1.X2 = 666
        Me.LineShape1.Y1 = 357
        Me.LineShape1.Y2 = 357
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 366)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(53, 16)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Resize:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(362, 366)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(91, 16)
        Me.Label7.TabIndex = 1
        Me.Label7.Text = "Compression:"
        '
        'before_aspect_lbl
        '
        Me.before_aspect_lbl.AutoSize = True
        Me.before_aspect_lbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.before_aspect_lbl.Location = New System.Drawing.Point(10, 335)
        Me.before_aspect_lbl.Name = "before_aspect_lbl"
        Me.before_aspect_lbl.Size = New System.Drawing.Size(79, 16)
        Me.before_aspect_lbl.TabIndex = 1
        Me.before_aspect_lbl.Text = "Aspect ratio"
        '
        'after_aspect_lbl
        '
        Me.after_aspect_lbl.AutoSize = True
        Me.after_aspect_lbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.after_aspect_lbl.Location = New System.Drawing.Point(362, 335)
        Me.after_aspect_lbl.Name = "after_aspect_lbl"
        Me.after_aspect_lbl.Size = New System.Drawing.Size(79, 16)
        Me.after_aspect_lbl.TabIndex = 1
        Me.after_aspect_lbl.Text = "Aspect ratio"
        '
        'fit_window_btn
        '
        Me.fit_window_btn.Font = New System.Drawing.Font("Microsoft YaHei", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fit_window_btn.Location = New System.Drawing.Point(321, 153)
        Me.fit_window_btn.Margin = New System.Windows.Forms.Padding(0)
        Me.fit_window_btn.Name = "fit_window_btn"
        Me.fit_window_btn.Size = New System.Drawing.Size(33, 25)
        Me.fit_window_btn.TabIndex = 2
        Me.fit_window_btn.Text = "><"
        Me.fit_window_btn.UseCompatibleTextRendering = True
        Me.fit_window_btn.UseVisualStyleBackColor = True
        '
        'resize_mode_Cbox
        '
        Me.resize_mode_Cbox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.resize_mode_Cbox.Enabled = False
        Me.resize_mode_Cbox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.resize_mode_Cbox.FormattingEnabled = True
        Me.resize_mode_Cbox.Items.AddRange(New Object() {"Center", "Scale", "Square", "Stretch"})
        Me.resize_mode_Cbox.Location = New System.Drawing.Point(15, 387)
        Me.resize_mode_Cbox.Margin = New System.Windows.Forms.Padding(0)
        Me.resize_mode_Cbox.Name = "resize_mode_Cbox"
        Me.resize_mode_Cbox.Size = New System.Drawing.Size(68, 24)
        Me.resize_mode_Cbox.TabIndex = 14
        Me.ToolTips.SetToolTip(Me.resize_mode_Cbox, resources.GetString("resize_mode_Cbox.ToolTip"))
        '
        'dont_compress_chkbox
        '
        Me.dont_compress_chkbox.AutoSize = True
        Me.dont_compress_chkbox.Enabled = False
        Me.dont_compress_chkbox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dont_compress_chkbox.Location = New System.Drawing.Point(365, 389)
        Me.dont_compress_chkbox.Name = "dont_compress_chkbox"
        Me.dont_compress_chkbox.Size = New System.Drawing.Size(263, 20)
        Me.dont_compress_chkbox.TabIndex = 13
        Me.dont_compress_chkbox.Text = "Do not compress (make transperant bg)"
        Me.dont_compress_chkbox.UseVisualStyleBackColor = True
        '
        'ImgConv
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(674, 506)
        Me.Controls.Add(Me.dont_compress_chkbox)
        Me.Controls.Add(Me.resize_mode_Cbox)
        Me.Controls.Add(Me.fit_window_btn)
        Me.Controls.Add(Me.after_aspect_lbl)
        Me.Controls.Add(Me.before_aspect_lbl)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.save_this_btn)
        Me.Controls.Add(Me.File_Cbox)
        Me.Controls.Add(Me.width_lbl)
        Me.Controls.Add(Me.x_lbl)
        Me.Controls.Add(Me.height_lbl)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.height_tbox)
        Me.Controls.Add(Me.width_tbox)
        Me.Controls.Add(Me.scale_bar)
        Me.Controls.Add(Me.compression_bar)
        Me.Controls.Add(Me.Close_btn)
        Me.Controls.Add(Me.open_files_btn)
        Me.Controls.Add(Me.zoom_zero_btn)
        Me.Controls.Add(Me.zoom_out_btn)
        Me.Controls.Add(Me.zoom_in_btn)
        Me.Controls.Add(Me.preview_btn)
        Me.Controls.Add(Me.save_all_btn)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.after_dimensions_lbl)
        Me.Controls.Add(Me.after_view_lbl)
        Me.Controls.Add(Me.before_view_lbl)
        Me.Controls.Add(Me.before_dimensions_lbl)
        Me.Controls.Add(Me.before_file_size_lbl)
        Me.Controls.Add(Me.after_file_size_lbl)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.scale_show_lbl)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.scale_lbl)
        Me.Controls.Add(Me.compression_show_lbl)
        Me.Controls.Add(Me.compression_lbl)
        Me.Controls.Add(Me.ShapeContainer1)
        Me.MaximumSize = New System.Drawing.Size(690, 545)
        Me.MinimumSize = New System.Drawing.Size(690, 545)
        Me.Name = "ImgConv"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Image Optimizer Tool By Renlalia Garlatro"
        CType(Me.after_image, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.before_image, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.compression_bar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        CType(Me.scale_bar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents after_image As System.Windows.Forms.PictureBox
    Friend WithEvents before_image As System.Windows.Forms.PictureBox
    Friend WithEvents compression_lbl As System.Windows.Forms.Label
    Friend WithEvents save_all_btn As System.Windows.Forms.Button
    Friend WithEvents compression_bar As System.Windows.Forms.TrackBar
    Friend WithEvents Close_btn As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents open_files_btn As System.Windows.Forms.Button
    Friend WithEvents preview_btn As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents compression_show_lbl As System.Windows.Forms.Label
    Friend WithEvents scale_lbl As System.Windows.Forms.Label
    Friend WithEvents scale_show_lbl As System.Windows.Forms.Label
    Friend WithEvents scale_bar As System.Windows.Forms.TrackBar
    Friend WithEvents zoom_in_btn As System.Windows.Forms.Button
    Friend WithEvents zoom_out_btn As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents OpenFileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents before_file_size_lbl As System.Windows.Forms.Label
    Friend WithEvents after_file_size_lbl As System.Windows.Forms.Label
    Friend WithEvents before_dimensions_lbl As System.Windows.Forms.Label
    Friend WithEvents after_dimensions_lbl As System.Windows.Forms.Label
    Friend WithEvents width_tbox As System.Windows.Forms.TextBox
    Friend WithEvents height_tbox As System.Windows.Forms.TextBox
    Friend WithEvents OpenMultyFileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents zoom_zero_btn As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents before_view_lbl As System.Windows.Forms.Label
    Friend WithEvents after_view_lbl As System.Windows.Forms.Label
    Friend WithEvents File_Cbox As System.Windows.Forms.ComboBox
    Friend WithEvents save_this_btn As System.Windows.Forms.Button
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents file_count_lbl As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents path_lbl As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents height_lbl As System.Windows.Forms.Label
    Friend WithEvents width_lbl As System.Windows.Forms.Label
    Friend WithEvents x_lbl As System.Windows.Forms.Label
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents LineShape1 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents before_aspect_lbl As System.Windows.Forms.Label
    Friend WithEvents after_aspect_lbl As System.Windows.Forms.Label
    Friend WithEvents fit_window_btn As System.Windows.Forms.Button
    Friend WithEvents resize_mode_Cbox As System.Windows.Forms.ComboBox
    Friend WithEvents dont_compress_chkbox As System.Windows.Forms.CheckBox
    Friend WithEvents ToolTips As System.Windows.Forms.ToolTip

End Class
