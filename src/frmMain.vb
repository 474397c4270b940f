''' <summary>
''' Compares two order files chosen in an open dialog and leaves the results to clsSIF. Load
''' restores the menu check marks from My.Settings. Open shows frmTekOpen when defaultmfg is 1 and
''' frmHawOpen otherwise, and on OK hands mysif1 and mysif2 to clsSIF.CompareRows. The mode and
''' compare items write each change straight into My.Settings, where the next Open and CompareRows
''' read it.
''' </summary>
Public Class frmMain

    ' The open dialogs load the two files into mysif1 and mysif2; mysif and myxml hold their
    ' paths for ReadTekHeaders.
    Public mysif1 As DataTable
    Public mysif2 As DataTable
    Public mysif As String
    Public myxml As String

    Private Sub frmMain_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ShowMode()
        ' Each compare option's Tag names the setting it stands for.
        For Each item As ToolStripMenuItem In CompareToolStripMenuItem.DropDownItems
            ' Tag is used as a setting name, so each check mark mirrors the boolean stored under
            ' that name.
            item.Checked = My.Settings(item.Tag)
        Next
    End Sub

    Private Sub ShowMode()
        ' Only the values 1 and 2 check an item; any other value leaves both unchecked, while Open
        ' still takes the frmHawOpen branch.
        SIFXMLToolStripMenuItem.Checked = (My.Settings.defaultmfg = 1)
        SIFSIFToolStripMenuItem.Checked = (My.Settings.defaultmfg = 2)
    End Sub

    Private Sub OpenToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles OpenToolStripMenuItem.Click
        If My.Settings.defaultmfg = 1 Then
            Using dlg As New frmTekOpen
                ' Compare runs only on OK, so a cancelled dialog leaves the grids as they were.
                If dlg.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then Compare(dlg.txtSIF1.Text, dlg.txtSIF2.Text)
            End Using
        Else
            Using dlg As New frmHawOpen
                If dlg.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then Compare(dlg.txtSIF1.Text, dlg.txtSIF2.Text)
            End Using
        End If
    End Sub

    ' The dialog has already loaded both files into mysif1 and mysif2.
    Private Sub Compare(siffile As String, secondfile As String)
        mysif = siffile
        myxml = secondfile
        clsSIF.CompareRows(mysif1, mysif2)
    End Sub

    Private Sub Mode_Click(sender As System.Object, e As System.EventArgs) Handles SIFXMLToolStripMenuItem.Click, SIFSIFToolStripMenuItem.Click
        ' Only the SIF/XML item gives 1; any other sender writes 2.
        My.Settings.defaultmfg = If(sender Is SIFXMLToolStripMenuItem, 1, 2)
        ShowMode()
    End Sub

    Private Sub Compare_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles UnitDealerToolStripMenuItem.CheckedChanged, DealerPctToolStripMenuItem.CheckedChanged, Tag1ToolStripMenuItem.CheckedChanged
        ' Late-bound on sender, and saved at once so the next compare honours it. Load's own
        ' Checked assignments raise this too, which writes back the value just read.
        My.Settings(sender.Tag) = sender.Checked
    End Sub

    Private Sub AboutToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        frmAbout.ShowDialog(Me)
    End Sub

    Private Sub ExitToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
    End Sub

End Class
