''' <summary>
''' Lets the user pick two SIF files, parsing each into frmMain.mysif1 or frmMain.mysif2 as soon as
''' it is chosen. The compare button then closes the dialog with OK only when both path boxes hold
''' text.
''' </summary>
Public Class frmHawOpen

    Private Sub btnBrowse1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse1.Click

        Dim dlg As New OpenFileDialog()

        dlg.Filter = "SIF File|*.sif|All Files|*.*"

        If dlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Me.txtSIF1.Text = dlg.FileName
            ' The file is parsed at selection time, so frmMain already holds this table even if
            ' the dialog is later cancelled. Cancelling the file picker leaves the earlier path
            ' and table untouched.
            frmMain.mysif1 = clsSIF.SIFToDT(Me.txtSIF1.Text)
        End If

    End Sub

    Private Sub btnBrowse2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse2.Click

        Dim dlg As New OpenFileDialog()

        dlg.Filter = "SIF File|*.sif|All Files|*.*"

        If dlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Me.txtSIF2.Text = dlg.FileName
            frmMain.mysif2 = clsSIF.SIFToDT(Me.txtSIF2.Text)
        End If

    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs)
        Me.Close()

    End Sub

    Private Sub btnCompare_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCompare.Click
        ' Only the path text is checked here, not the parsed tables.
        If Me.txtSIF1.Text <> "" And Me.txtSIF2.Text <> "" Then
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Else
            MsgBox("Please select your files before continuing.", MsgBoxStyle.Exclamation)
            ' None keeps the dialog open while a file is missing.
            Me.DialogResult = Windows.Forms.DialogResult.None
        End If

    End Sub

    Private Sub frmHawOpen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub Panel1_Paint(sender As System.Object, e As System.Windows.Forms.PaintEventArgs) Handles Panel1.Paint

        ' A new brush is built from the panel height on every repaint, and Using disposes it
        ' afterwards.
        Using brush = PaintBG(Me.Panel1.Height)
            e.Graphics.FillRectangle(brush, Me.ClientRectangle)
        End Using

    End Sub
End Class
