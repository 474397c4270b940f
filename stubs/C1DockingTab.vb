' Stand-in for ComponentOne's C1DockingTab and C1DockingTabPage (C1.Win.C1Command), which no
' registry here serves: a plain TabControl and TabPage with only the members that frmMain and
' clsSIF use. TabVisible takes a page's tab out of the strip and puts it back in its place.

Namespace C1.Win.C1Command

    Public Class C1DockingTab
        Inherits TabControl

        ' Every page in the order it was added, shown or hidden.
        Friend ReadOnly Pages As New List(Of C1DockingTabPage)

        Protected Overrides Sub OnControlAdded(e As ControlEventArgs)
            MyBase.OnControlAdded(e)
            Dim page As C1DockingTabPage = TryCast(e.Control, C1DockingTabPage)
            If page IsNot Nothing AndAlso Not Pages.Contains(page) Then
                Pages.Add(page)
                page.Owner = Me
            End If
        End Sub

        ' Every page's controls are made with the tab, not when the page is first shown, so that a
        ' grid bound on a page behind another keeps the columns it was given.
        Protected Overrides Sub OnHandleCreated(e As EventArgs)
            MyBase.OnHandleCreated(e)
            For Each page As C1DockingTabPage In Pages
                CreateHandles(page)
            Next
        End Sub

        Private Shared Sub CreateHandles(control As Control)
            Dim handle As IntPtr = control.Handle
            For Each child As Control In control.Controls
                CreateHandles(child)
            Next
        End Sub
    End Class

    Public Class C1DockingTabPage
        Inherits TabPage

        Friend Owner As C1DockingTab
        Private _tabvisible As Boolean = True

        Public Property TabVisible As Boolean
            Get
                Return _tabvisible
            End Get
            Set(value As Boolean)
                If value = _tabvisible OrElse Owner Is Nothing Then Return
                _tabvisible = value
                If value Then
                    Dim index As Integer = 0
                    For Each page As C1DockingTabPage In Owner.Pages
                        If page Is Me Then Exit For
                        If page.TabVisible Then index += 1
                    Next
                    Owner.TabPages.Insert(index, Me)
                Else
                    Owner.TabPages.Remove(Me)
                End If
            End Set
        End Property
    End Class
End Namespace
