''' <summary>
''' The main window's jobs, through its menus, the open dialogs and clsSIF as the program joins
''' them.
''' </summary>
Public Class JobTests
    Inherits ProgramTest

    ''' <summary>
    ''' PerformClick returns only after the modal dialogs it opened have closed, so every message is
    ''' already recorded when the user is disposed. Callers still read Messages and KeptOpen from
    ''' the disposed object.
    ''' </summary>
    Private Function Open(ParamArray files As String()) As TestUser
        Using user As New TestUser(files)
            main.OpenToolStripMenuItem.PerformClick()
            Return user
        End Using
    End Function

    Private Shared Function Labels(panel As Panel) As String()
        ' Each label becomes "Y text", so an assertion pins both the order and the vertical
        ' position, for example 15, 35, 55.
        Return panel.Controls.Cast(Of Control).Select(Function(c) c.Location.Y & " " & c.Text).ToArray()
    End Function

    <Fact>
    Public Sub MainWindowComesUpWithFourPages()
        Assert.True(main.Visible)
        ' All four pages are shown in the default SIF/XML mode.
        Assert.Equal(New TabPage() {main.C1DockingTabPage1, main.C1DockingTabPage2, main.C1DockingTabPage3, main.C1DockingTabPage4}, main.C1DockingTab1.TabPages.Cast(Of TabPage))
    End Sub

    <Fact>
    Public Sub OpenComparesSifWithXmlAcknowledgement()
        Dim siffile As String = Sif("OE=_eknionOrderEntry", "CON=PO-1", "VIA=Truck", "CTB=Bill_To", "FNM=Ann", "END=OE",
                                    "PN=DESK-1", "PD=Desk", "QT=2", "PL=500", "PB=250", "B%=50", "TG=lobby",
                                    "PN=CHAIR-2", "PD=Chair", "QT=4")
        ' DESK-1 has quantity 2 here against 3 in the SIF, CHAIR-2 has no line, and Ship Via is
        ' Air against Truck.
        Dim xmlfile As String = Xml("<ORDER_HEADER><IDENTITY><CUST_PO_NUMBER>PO-1</CUST_PO_NUMBER></IDENTITY></ORDER_HEADER>" &
                                    "<ORDER_SHIPMENTS><ORDER_SHIPMENT><SHIP_VIA>Air</SHIP_VIA></ORDER_SHIPMENT></ORDER_SHIPMENTS>" &
                                    "<ORDER_BILLING><BILL_TO_ADDRESS><NAME_01>Ann</NAME_01></BILL_TO_ADDRESS></ORDER_BILLING>",
                                    OrderLine(1, "DESK-1", "3", "1"), OrderTag("1", "LOBBY"))

        ' Two paths, one for each Browse button in the open dialog.
        Dim user As TestUser = Open(siffile, xmlfile)

        Assert.Equal({"DESK-1", "CHAIR-2"}, Column(main.DataGridView1, "SIF_PN"))
        Assert.Equal("Qty", Column(main.DataGridView1, "ERROR")(0))
        Assert.Equal({"Qty", "MISSING"}, Column(main.DataGridView2, "ERROR"))
        ' The header text is read only after its page is selected.
        main.C1DockingTab1.SelectedTab = main.C1DockingTabPage2
        Assert.Equal("Difference", main.DataGridView2.Columns("ERROR").HeaderText)
        Assert.StartsWith("You have 2 error(s)", Assert.Single(user.Messages))
        ' Panel1 shows the SIF header and Panel2 the XML header. Ship Via differs, yet the count
        ' above stays at the two line errors.
        Assert.Equal({"15 Selrilia Order Entry", "35 Purchase Order Number: PO-1", "55 Ship Via: Truck", "75 Bill To Address", "95 First Name: Ann"}, Labels(main.Panel1))
        Assert.Equal({"15 Selrilia Order Entry", "35 Purchase Order Number: PO-1", "55 Ship Via: Air", "75 Bill To Address", "95 First Name: Ann"}, Labels(main.Panel2))
        Assert.Equal(4, main.C1DockingTab1.TabPages.Count)
    End Sub

    <Fact>
    Public Sub OpenInSifModeSortsAndMatchesTwoSifsByPartNumber()
        ' Mode 2 before Open, so frmHawOpen is used.
        main.SIFSIFToolStripMenuItem.PerformClick()

        ' The files list their parts in opposite orders, and both grids come back sorted. CHAIR-2
        ' is 4 against 5, so only its row shows Qty.
        Open(Sif("PN=CHAIR-2", "QT=4", "PN=DESK-1", "QT=2"), Sif("PN=DESK-1", "QT=2", "PN=CHAIR-2", "QT=5"))

        Assert.Equal(2, My.Settings.defaultmfg)
        Assert.Equal({"CHAIR-2", "DESK-1"}, Column(main.DataGridView1, "SIF_PN"))
        Assert.Equal({"CHAIR-2", "DESK-1"}, Column(main.DataGridView2, "SIF_PN"))
        Assert.Equal({"Qty", ""}, Column(main.DataGridView2, "ERROR"))
        ' In SIF mode only the first two pages stay in the strip.
        Assert.Equal(New TabPage() {main.C1DockingTabPage1, main.C1DockingTabPage2}, main.C1DockingTab1.TabPages.Cast(Of TabPage))
    End Sub

    <Fact>
    Public Sub CompareOptionTurnedOffLeavesItsDifferenceUnreported()
        main.SIFSIFToolStripMenuItem.PerformClick()
        ' The click unchecks the item, and its Tag turns compare_pb off.
        main.UnitDealerToolStripMenuItem.PerformClick()

        ' PB is 250 against 240 but goes unreported, while the quantity difference is still
        ' listed.
        Open(Sif("PN=DESK-1", "QT=2", "PB=250"), Sif("PN=DESK-1", "QT=3", "PB=240"))

        Assert.False(My.Settings.compare_pb)
        Assert.Equal({"Qty"}, Column(main.DataGridView2, "ERROR"))
    End Sub

    <Fact>
    Public Sub ContinueWithAFileMissingKeepsTheDialogOpen()
        ' With no paths, neither Browse is pressed, so Continue shows the message and the dialog
        ' stays up.
        Dim user As TestUser = Open()

        Assert.Equal({"Please select your files before continuing."}, user.Messages)
        Assert.True(user.KeptOpen)
        Assert.Null(main.DataGridView1.DataSource)
    End Sub

    <Fact>
    Public Sub AboutShowsTheVersion()
        Using New TestUser()
            main.AboutToolStripMenuItem.PerformClick()
        End Using

        ' The version text comes from the assembly version.
        Assert.Equal("Version: 1.0.0.0", My.Forms.frmAbout.Label3.Text)
        Assert.Equal("Copyright © 2026", My.Forms.frmAbout.Label2.Text)
    End Sub
End Class
