''' <summary>
''' Dialog for picking the two input files before a comparison. Each browse button puts the chosen
''' path in its text box and at once loads it with clsSIF.SIFToDT or clsSIF.XMLToDT into
''' frmMain.mysif1 or frmMain.mysif2, so the data is ready before the dialog closes. The compare
''' button returns OK only when both text boxes are non-empty; otherwise it warns and stays open.
''' Panel1 is filled with the gradient from modPaint.
''' </summary>
Public Class frmTekOpen

    Private Sub btnBrowse1_Click(sender As System.Object, e As System.EventArgs) Handles btnBrowse1.Click
        Dim myof As New OpenFileDialog
        myof.Filter = "SIF File|*.sif|All Files|*.*"
        ' Cancelling leaves the previous path and the previously loaded frmMain.mysif1 untouched.
        If myof.ShowDialog = Windows.Forms.DialogResult.OK Then
            txtSIF1.Text = myof.FileName
            'This is my import object
            frmMain.mysif1 = clsSIF.SIFToDT(txtSIF1.Text)
        End If
    End Sub

    Private Sub btnBrowse2_Click(sender As System.Object, e As System.EventArgs) Handles btnBrowse2.Click
        Dim myof As New OpenFileDialog
        myof.Filter = "XML File|*.xml|All Files|*.*"
        ' Cancelling leaves the previous path and the previously loaded frmMain.mysif2 untouched.
        If myof.ShowDialog = Windows.Forms.DialogResult.OK Then
            txtSIF2.Text = myof.FileName
            'This is my import object
            frmMain.mysif2 = clsSIF.XMLToDT(txtSIF2.Text)
        End If
    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub btnCompare_Click(sender As System.Object, e As System.EventArgs) Handles btnCompare.Click
        If txtSIF1.Text <> "" And txtSIF2.Text <> "" Then
            DialogResult = Windows.Forms.DialogResult.OK
        Else
            MsgBox("Please select your files before continuing.", MsgBoxStyle.Exclamation)
            ' None keeps it open until both files are chosen.
            DialogResult = Windows.Forms.DialogResult.None
        End If
    End Sub

    Private Sub frmTekOpen_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
    End Sub

    Private Sub Panel1_Paint(sender As System.Object, e As System.Windows.Forms.PaintEventArgs) Handles Panel1.Paint
        ' A new brush is built on every paint and disposed by Using once the fill is done.
        Using brush = modPaint.PaintBG(Panel1.Height)
            e.Graphics.FillRectangle(brush, Me.ClientRectangle)
        End Using
    End Sub

End Class
