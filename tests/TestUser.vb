Imports System.Reflection

''' <summary>
''' Plays the user at the modal windows that a job opens, from a timer, as they come up: a file
''' dialog gets the next of the given paths and Open; an open dialog has its Browse buttons pressed
''' while paths are left, then Continue; a message box is read and closed; About is closed.
''' </summary>
Friend Class TestUser
    Implements IDisposable

    Public ReadOnly Messages As New List(Of String)
    ' Set when an open dialog did not close on Continue; the user then closes it.
    Public KeptOpen As Boolean
    Private ReadOnly paths As Queue(Of String)
    Private ReadOnly seen As New List(Of Form)
    Private WithEvents Timer As New Timer With {.Interval = 50}

    Public Sub New(ParamArray files As String())
        paths = New Queue(Of String)(files)
        Timer.Start()
    End Sub

    Private Sub Timer_Tick(sender As Object, e As EventArgs) Handles Timer.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If f.Modal AndAlso Not seen.Contains(f) Then
                seen.Add(f)
                ' Answered from the form's own queue, so that the timer ticks on while the answer
                ' opens another window.
                f.BeginInvoke(New Action(Sub() Answer(f)))
            End If
        Next
    End Sub

    Private Sub Answer(f As Form)
        Dim text As FieldInfo = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
        If text IsNot Nothing Then
            Messages.Add(text.GetValue(f))
            f.Close()
        ElseIf TypeOf f Is frmAbout Then
            DirectCast(f, frmAbout).Button1.PerformClick()
        ElseIf TypeOf f Is frmTekOpen OrElse TypeOf f Is frmHawOpen Then
            For Each browse As String In {"btnBrowse1", "btnBrowse2"}
                If paths.Count > 0 Then DirectCast(f.Controls.Find(browse, True)(0), Button).PerformClick()
            Next
            Dim closed As Boolean = False
            AddHandler f.FormClosed, Sub() closed = True
            DirectCast(f.Controls.Find("btnCompare", True)(0), Button).PerformClick()
            KeptOpen = Not closed AndAlso f.Visible
            If KeptOpen Then f.Close()
        Else
            ' The file dialog: its file name box, then Open.
            f.Controls.OfType(Of ComboBox).First(Function(c) c.GetType() Is GetType(ComboBox) AndAlso c.DropDownStyle = ComboBoxStyle.DropDown).Text = paths.Dequeue()
            f.Controls.OfType(Of Button).First(Function(b) b.Text = "Open").PerformClick()
        End If
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Timer.Dispose()
    End Sub
End Class
