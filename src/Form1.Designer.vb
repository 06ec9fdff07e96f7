<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.lblCoord = New System.Windows.Forms.Label
        Me.txtR = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtG = New System.Windows.Forms.TextBox
        Me.txtB = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.pnlColor = New System.Windows.Forms.Panel
        Me.txtHtml = New System.Windows.Forms.TextBox
        Me.optLower = New System.Windows.Forms.CheckBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.optCur1 = New System.Windows.Forms.CheckBox
        Me.optCur2 = New System.Windows.Forms.CheckBox
        Me.optCur3 = New System.Windows.Forms.CheckBox
        Me.optCur4 = New System.Windows.Forms.CheckBox
        Me.btnVer = New System.Windows.Forms.Button
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.picPreview = New System.Windows.Forms.PictureBox
        Me.picExpands = New System.Windows.Forms.PictureBox
        Me.btnClose = New System.Windows.Forms.Button
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.btnColorDialog = New System.Windows.Forms.Button
        Me.btnColorPalette = New System.Windows.Forms.Button
        Me.Panel1.SuspendLayout()
        CType(Me.picPreview, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picExpands, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblCoord
        '
        Me.lblCoord.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCoord.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCoord.Location = New System.Drawing.Point(56, 5)
        Me.lblCoord.Name = "lblCoord"
        Me.lblCoord.Size = New System.Drawing.Size(87, 14)
        Me.lblCoord.TabIndex = 1
        Me.lblCoord.Text = "9999 x 9999"
        '
        'txtR
        '
        Me.txtR.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtR.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtR.Location = New System.Drawing.Point(56, 31)
        Me.txtR.MaxLength = 3
        Me.txtR.Name = "txtR"
        Me.txtR.Size = New System.Drawing.Size(27, 19)
        Me.txtR.TabIndex = 5
        Me.txtR.Text = "255"
        Me.txtR.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.Location = New System.Drawing.Point(59, 21)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(12, 11)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "R"
        '
        'txtG
        '
        Me.txtG.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtG.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtG.Location = New System.Drawing.Point(86, 31)
        Me.txtG.MaxLength = 3
        Me.txtG.Name = "txtG"
        Me.txtG.Size = New System.Drawing.Size(27, 19)
        Me.txtG.TabIndex = 6
        Me.txtG.Text = "255"
        Me.txtG.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtB
        '
        Me.txtB.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtB.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtB.Location = New System.Drawing.Point(116, 31)
        Me.txtB.MaxLength = 3
        Me.txtB.Name = "txtB"
        Me.txtB.Size = New System.Drawing.Size(27, 19)
        Me.txtB.TabIndex = 7
        Me.txtB.Text = "255"
        Me.txtB.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.Location = New System.Drawing.Point(89, 21)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(12, 11)
        Me.Label6.TabIndex = 3
        Me.Label6.Text = "G"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.Location = New System.Drawing.Point(119, 21)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(12, 11)
        Me.Label7.TabIndex = 4
        Me.Label7.Text = "B"
        '
        'pnlColor
        '
        Me.pnlColor.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlColor.Location = New System.Drawing.Point(5, 5)
        Me.pnlColor.Name = "pnlColor"
        Me.pnlColor.Size = New System.Drawing.Size(45, 45)
        Me.pnlColor.TabIndex = 0
        Me.pnlColor.TabStop = True
        '
        'txtHtml
        '
        Me.txtHtml.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtHtml.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtHtml.Location = New System.Drawing.Point(49, 53)
        Me.txtHtml.MaxLength = 6
        Me.txtHtml.Name = "txtHtml"
        Me.txtHtml.Size = New System.Drawing.Size(58, 19)
        Me.txtHtml.TabIndex = 10
        Me.txtHtml.Text = "CCCCCC"
        '
        'optLower
        '
        Me.optLower.Appearance = System.Windows.Forms.Appearance.Button
        Me.optLower.AutoSize = True
        Me.optLower.Location = New System.Drawing.Point(108, 51)
        Me.optLower.Name = "optLower"
        Me.optLower.Size = New System.Drawing.Size(35, 22)
        Me.optLower.TabIndex = 11
        Me.optLower.TabStop = False
        Me.optLower.Text = "A/a"
        Me.optLower.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(39, 56)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(11, 12)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "#"
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.White
        Me.ImageList1.Images.SetKeyName(0, "1.jpg")
        Me.ImageList1.Images.SetKeyName(1, "2.jpg")
        Me.ImageList1.Images.SetKeyName(2, "3.jpg")
        Me.ImageList1.Images.SetKeyName(3, "4.jpg")
        '
        'optCur1
        '
        Me.optCur1.Appearance = System.Windows.Forms.Appearance.Button
        Me.optCur1.AutoSize = True
        Me.optCur1.ImageIndex = 0
        Me.optCur1.ImageList = Me.ImageList1
        Me.optCur1.Location = New System.Drawing.Point(170, 30)
        Me.optCur1.Name = "optCur1"
        Me.optCur1.Size = New System.Drawing.Size(22, 22)
        Me.optCur1.TabIndex = 14
        Me.optCur1.TabStop = False
        Me.optCur1.UseVisualStyleBackColor = True
        '
        'optCur2
        '
        Me.optCur2.Appearance = System.Windows.Forms.Appearance.Button
        Me.optCur2.AutoSize = True
        Me.optCur2.Checked = True
        Me.optCur2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.optCur2.ImageIndex = 1
        Me.optCur2.ImageList = Me.ImageList1
        Me.optCur2.Location = New System.Drawing.Point(170, 51)
        Me.optCur2.Name = "optCur2"
        Me.optCur2.Size = New System.Drawing.Size(22, 22)
        Me.optCur2.TabIndex = 16
        Me.optCur2.TabStop = False
        Me.optCur2.UseVisualStyleBackColor = True
        '
        'optCur3
        '
        Me.optCur3.Appearance = System.Windows.Forms.Appearance.Button
        Me.optCur3.AutoSize = True
        Me.optCur3.ImageIndex = 2
        Me.optCur3.ImageList = Me.ImageList1
        Me.optCur3.Location = New System.Drawing.Point(149, 30)
        Me.optCur3.Name = "optCur3"
        Me.optCur3.Size = New System.Drawing.Size(22, 22)
        Me.optCur3.TabIndex = 13
        Me.optCur3.TabStop = False
        Me.optCur3.UseVisualStyleBackColor = True
        '
        'optCur4
        '
        Me.optCur4.Appearance = System.Windows.Forms.Appearance.Button
        Me.optCur4.AutoSize = True
        Me.optCur4.ImageIndex = 3
        Me.optCur4.ImageList = Me.ImageList1
        Me.optCur4.Location = New System.Drawing.Point(149, 51)
        Me.optCur4.Name = "optCur4"
        Me.optCur4.Size = New System.Drawing.Size(22, 22)
        Me.optCur4.TabIndex = 15
        Me.optCur4.TabStop = False
        Me.optCur4.UseVisualStyleBackColor = True
        '
        'btnVer
        '
        Me.btnVer.Image = CType(resources.GetObject("btnVer.Image"), System.Drawing.Image)
        Me.btnVer.Location = New System.Drawing.Point(170, 5)
        Me.btnVer.Name = "btnVer"
        Me.btnVer.Size = New System.Drawing.Size(22, 23)
        Me.btnVer.TabIndex = 12
        Me.btnVer.TabStop = False
        Me.btnVer.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.picPreview)
        Me.Panel1.Location = New System.Drawing.Point(4, 99)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(190, 190)
        Me.Panel1.TabIndex = 18
        '
        'picPreview
        '
        Me.picPreview.Location = New System.Drawing.Point(0, 0)
        Me.picPreview.Name = "picPreview"
        Me.picPreview.Size = New System.Drawing.Size(60, 60)
        Me.picPreview.TabIndex = 20
        Me.picPreview.TabStop = False
        '
        'picExpands
        '
        Me.picExpands.Image = CType(resources.GetObject("picExpands.Image"), System.Drawing.Image)
        Me.picExpands.Location = New System.Drawing.Point(149, 6)
        Me.picExpands.Name = "picExpands"
        Me.picExpands.Size = New System.Drawing.Size(20, 21)
        Me.picExpands.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picExpands.TabIndex = 22
        Me.picExpands.TabStop = False
        '
        'btnClose
        '
        Me.btnClose.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnClose.Location = New System.Drawing.Point(4, 80)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(190, 18)
        Me.btnClose.TabIndex = 17
        Me.btnClose.TabStop = False
        Me.btnClose.Text = "close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'btnColorDialog
        '
        Me.btnColorDialog.BackgroundImage = CType(resources.GetObject("btnColorDialog.BackgroundImage"), System.Drawing.Image)
        Me.btnColorDialog.Location = New System.Drawing.Point(4, 53)
        Me.btnColorDialog.Name = "btnColorDialog"
        Me.btnColorDialog.Size = New System.Drawing.Size(18, 18)
        Me.btnColorDialog.TabIndex = 8
        Me.btnColorDialog.TabStop = False
        '
        'btnColorPalette
        '
        Me.btnColorPalette.BackgroundImage = CType(resources.GetObject("btnColorPalette.BackgroundImage"), System.Drawing.Image)
        Me.btnColorPalette.Location = New System.Drawing.Point(21, 53)
        Me.btnColorPalette.Name = "btnColorPalette"
        Me.btnColorPalette.Size = New System.Drawing.Size(18, 18)
        Me.btnColorPalette.TabIndex = 23
        Me.btnColorPalette.TabStop = False
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(199, 294)
        Me.Controls.Add(Me.btnColorPalette)
        Me.Controls.Add(Me.btnColorDialog)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.picExpands)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.btnVer)
        Me.Controls.Add(Me.optCur4)
        Me.Controls.Add(Me.optCur3)
        Me.Controls.Add(Me.optCur2)
        Me.Controls.Add(Me.txtHtml)
        Me.Controls.Add(Me.optCur1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.optLower)
        Me.Controls.Add(Me.pnlColor)
        Me.Controls.Add(Me.txtB)
        Me.Controls.Add(Me.txtG)
        Me.Controls.Add(Me.txtR)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.lblCoord)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Form1"
        Me.Text = "Form1"
        Me.Panel1.ResumeLayout(False)
        CType(Me.picPreview, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picExpands, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents lblCoord As System.Windows.Forms.Label
    Friend WithEvents txtR As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtG As System.Windows.Forms.TextBox
    Friend WithEvents txtB As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents pnlColor As System.Windows.Forms.Panel
    Friend WithEvents txtHtml As System.Windows.Forms.TextBox
    Friend WithEvents optLower As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents optCur1 As System.Windows.Forms.CheckBox
    Friend WithEvents optCur4 As System.Windows.Forms.CheckBox
    Friend WithEvents optCur3 As System.Windows.Forms.CheckBox
    Friend WithEvents optCur2 As System.Windows.Forms.CheckBox
    Friend WithEvents btnVer As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents picPreview As System.Windows.Forms.PictureBox
    Friend WithEvents picExpands As System.Windows.Forms.PictureBox
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents btnColorDialog As System.Windows.Forms.Button
    Friend WithEvents btnColorPalette As System.Windows.Forms.Button
End Class
