' Turns typed or randomly generated text into a Code 128 barcode with ZXing. The barcode is shown
' in a picture box, and printing and saving then read the image from there, so Encode must run
' before either has an image to output. Ticking the random checkbox locks the text box, and Encode
' then fills it with an eight-digit number.
Imports ZXing
Public Class frm_Barcode
    Private Sub btn_Encode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Encode.Click
        Dim rand As Long
        ' Drawn on every click but used only in random mode; the Long is converted to text when
        ' assigned to the box.
        rand = GetRandom(10000000, 99999999)

        Dim writer As BarcodeWriter = New BarcodeWriter
        writer.Format = BarcodeFormat.CODE_128

        If chk_Random.Checked = True Then
            txt_Encode.Text = rand
        End If

        ' Empty input, or text that Code 128 can't hold, keeps the previous barcode image shown.
        If txt_Encode.Text <> "" Then
            Try
                Dim previous = pic_Barcode.Image
                ' The old image is released only after the new one is assigned, so the picture box
                ' never shows a disposed image.
                pic_Barcode.Image = writer.Write(txt_Encode.Text)
                previous.Dispose()
            Catch ex As ArgumentException
                MessageBox.Show("لا يمكن إنشاء الباركود من هذا النص")
            End Try
        End If

        If chk_Random.Checked = False Then
            Call txt_Encode.Focus()
        End If
    End Sub

    Friend WithEvents printDoc As New System.Drawing.Printing.PrintDocument

    Private Sub PrintImage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles printDoc.PrintPage
        ' Draws the current image at its natural size at the top-left margin corner; output is a
        ' single page since HasMorePages is never set.
        e.Graphics.DrawImage(pic_Barcode.Image, e.MarginBounds.Left, e.MarginBounds.Top)
    End Sub

    Private Sub btn_Print_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Print.Click
        printDoc.Print()
    End Sub

    Private Sub btn_SaveBarcode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_SaveBarcode.Click
        Dim desktopPath As String = My.Computer.FileSystem.SpecialDirectories.Desktop + "\Barcode.jpg"
        ' Always writes to the same file name, replacing any earlier save.
        pic_Barcode.Image.Save(desktopPath, System.Drawing.Imaging.ImageFormat.Jpeg)

        MessageBox.Show("تم حفظ الملف بنجاح")
    End Sub

    Function GetRandom(ByVal Min As Long, ByVal Max As Long) As Long
        Dim Generator As System.Random = New System.Random()
        ' Next excludes its upper bound, so GetRandom(10000000, 99999999) yields 10000000 through
        ' 99999998, always eight digits.
        Return Generator.Next(CInt(Min), CInt(Max))
    End Function

    Private Sub chk_Random_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_Random.CheckedChanged
        If chk_Random.Checked = True Then
            txt_Encode.ReadOnly = True
        Else
            txt_Encode.ReadOnly = False
            Call txt_Encode.Focus()
        End If
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        System.Diagnostics.Process.Start("http://www.author.example")
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        End
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        frmAbout.Show()
    End Sub

    Private Sub frm_Barcode_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = "Barcode v" & My.Application.Info.Version.ToString
    End Sub
End Class
