''' <summary>
''' Fills Label1 on load with "Barcode v" and the application's four-part assembly version, matching
''' the main window's title.
''' </summary>
Public Class frmAbout
    Private Sub frmAbout_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Label1.Text = "Barcode v" & My.Application.Info.Version.ToString
    End Sub
End Class
