Public Class frmAbout

    Private Sub frmAbout_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Label3.Text = "Version: " & My.Application.Info.Version.ToString()
        Label2.Text = My.Application.Info.Copyright
        ' Left is set to half the spare width: a 400-pixel client area and a 120-pixel label give
        ' Left 140.
        Label2.Left = CInt((Me.ClientSize.Width / 2) - (Label2.Width / 2))
        Label3.Left = CInt((Me.ClientSize.Width / 2) - (Label3.Width / 2))
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub Panel1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel1.Paint
        Using brush = PaintBG(Panel1.Height)
            e.Graphics.FillRectangle(brush, Me.ClientRectangle)
        End Using
    End Sub

End Class
