<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Barcode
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Barcode))
        Me.chk_Random = New System.Windows.Forms.CheckBox()
        Me.btn_SaveBarcode = New System.Windows.Forms.Button()
        Me.btn_Print = New System.Windows.Forms.Button()
        Me.btn_Encode = New System.Windows.Forms.Button()
        Me.txt_Encode = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.pic_Barcode = New System.Windows.Forms.PictureBox()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        CType(Me.pic_Barcode, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'chk_Random
        '
        Me.chk_Random.AutoSize = True
        Me.chk_Random.Checked = True
        Me.chk_Random.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_Random.Location = New System.Drawing.Point(215, 161)
        Me.chk_Random.Name = "chk_Random"
        Me.chk_Random.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chk_Random.Size = New System.Drawing.Size(67, 17)
        Me.chk_Random.TabIndex = 16
        Me.chk_Random.Text = "عشوائي"
        Me.chk_Random.UseVisualStyleBackColor = True
        '
        'btn_SaveBarcode
        '
        Me.btn_SaveBarcode.Location = New System.Drawing.Point(102, 194)
        Me.btn_SaveBarcode.Name = "btn_SaveBarcode"
        Me.btn_SaveBarcode.Size = New System.Drawing.Size(83, 33)
        Me.btn_SaveBarcode.TabIndex = 15
        Me.btn_SaveBarcode.Text = "احفظ الباركود"
        Me.btn_SaveBarcode.UseVisualStyleBackColor = True
        '
        'btn_Print
        '
        Me.btn_Print.Location = New System.Drawing.Point(9, 194)
        Me.btn_Print.Name = "btn_Print"
        Me.btn_Print.Size = New System.Drawing.Size(78, 33)
        Me.btn_Print.TabIndex = 14
        Me.btn_Print.Text = "اطبع الباركود"
        Me.btn_Print.UseVisualStyleBackColor = True
        '
        'btn_Encode
        '
        Me.btn_Encode.Location = New System.Drawing.Point(201, 194)
        Me.btn_Encode.Name = "btn_Encode"
        Me.btn_Encode.Size = New System.Drawing.Size(79, 33)
        Me.btn_Encode.TabIndex = 13
        Me.btn_Encode.Text = "أنشئ الباركود"
        Me.btn_Encode.UseVisualStyleBackColor = True
        '
        'txt_Encode
        '
        Me.txt_Encode.Location = New System.Drawing.Point(11, 159)
        Me.txt_Encode.MaxLength = 13
        Me.txt_Encode.Name = "txt_Encode"
        Me.txt_Encode.ReadOnly = True
        Me.txt_Encode.Size = New System.Drawing.Size(107, 20)
        Me.txt_Encode.TabIndex = 11
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(124, 162)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(85, 13)
        Me.Label1.TabIndex = 12
        Me.Label1.Text = "أو اكتب الرقم هنا"
        '
        'pic_Barcode
        '
        Me.pic_Barcode.Image = Global.Barcode.My.Resources.Resources.barcode_49233
        Me.pic_Barcode.Location = New System.Drawing.Point(11, 12)
        Me.pic_Barcode.Name = "pic_Barcode"
        Me.pic_Barcode.Size = New System.Drawing.Size(271, 134)
        Me.pic_Barcode.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pic_Barcode.TabIndex = 10
        Me.pic_Barcode.TabStop = False
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Location = New System.Drawing.Point(95, 240)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(105, 13)
        Me.LinkLabel1.TabIndex = 17
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "برمجة: سامي ناصر"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(244, 230)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(36, 33)
        Me.Button1.TabIndex = 18
        Me.Button1.Text = "حول"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(8, 230)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(36, 33)
        Me.Button2.TabIndex = 19
        Me.Button2.Text = "إنهاء"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'frm_Barcode
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(294, 275)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.chk_Random)
        Me.Controls.Add(Me.btn_SaveBarcode)
        Me.Controls.Add(Me.btn_Print)
        Me.Controls.Add(Me.btn_Encode)
        Me.Controls.Add(Me.txt_Encode)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.pic_Barcode)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frm_Barcode"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Barcode"
        CType(Me.pic_Barcode, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents chk_Random As System.Windows.Forms.CheckBox
    Friend WithEvents btn_SaveBarcode As System.Windows.Forms.Button
    Friend WithEvents btn_Print As System.Windows.Forms.Button
    Friend WithEvents btn_Encode As System.Windows.Forms.Button
    Friend WithEvents txt_Encode As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents pic_Barcode As System.Windows.Forms.PictureBox
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button

End Class
