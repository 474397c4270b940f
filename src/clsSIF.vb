' Loads a line-based SIF order file and an XML order acknowledgement into DataTables with the same
' eleven text columns, then compares them row by row and shows both on frmMain. SIFToDT and
' XMLToDT both put ID, STATUS and ERROR ahead of eight data columns, and SetErrorMsg relies on
' that shared column order to compare by index. CompareRows needs both tables built first. It pads
' the second table with MISSING rows, writes difference names into ERROR, binds the two grids and
' lets MatchDGV copy sizes across. The My.Settings.defaultmfg value picks sorting, matching,
' messages and whether ReadTekHeaders fills the header panels.
Imports System.IO
Imports System.Xml

Public Class clsSIF


    ''' <summary>
    ''' Each SIF line holds a three-character id such as "PN=" followed by its value. Fields are
    ''' collected into locals until the next part line writes them as one row. On any exception the
    ''' message box shows it and the rows built so far are returned unsorted, because the sort after
    ''' the loop is skipped. For example, a line shorter than three characters throws at the
    ''' Substring call.
    ''' </summary>
    Public Shared Function SIFToDT(ByVal siffile As String) As DataTable
        frmMain.Cursor = Cursors.WaitCursor

        Dim columns As String() = New String() {"ID", "STATUS", "ERROR", "SIF_PN", "SIF_PD", "SIF_QT", "SIF_PL", "SIF_PB", "SIF_B", "SIF_U1", "SIF_ON"}
        Dim table As New DataTable

        For Each column As String In columns
            table.Columns.Add(column)
        Next

        Try
            ' Set to 1 once a part number is pending. The first PN= line only stores its value,
            ' and each later one writes the part before it.
            Dim newrowflag As Integer = 0
            Dim line As String = ""
            Dim itemnum As Integer = 0
            Dim partnum As String = ""
            Dim partdesc As String = ""
            Dim qty As String = ""
            Dim unitlist As String = ""
            Dim unitdealer As String = ""
            Dim dealerpct As String = ""
            Dim params As String = ""
            Dim tag As String = ""
            Dim tagdesc As String = ""

            Dim onflag As Integer = 0 'for tracking when param lines
            Dim subtotalflag As Integer = 0 'if a subtotal line is hit, we raise the flag
            Dim idstring As String
            Dim valuestring As String

            Using fileReader As StreamReader = New StreamReader(siffile)
                line = fileReader.ReadLine

                Do Until line Is Nothing

                    idstring = line.Substring(0, 3)
                    valuestring = line.Substring(3, line.Length - 3)

                    Select Case idstring

                        Case "XX="

                            ' While a subtotal block is open, tag lines are ignored, so they
                            ' cannot mark the next part.
                            If subtotalflag = 1 Then
                                GoTo done
                            End If

                            ' A non-empty tag makes the pending part's row carry SPC in ERROR,
                            ' which SetErrorMsg later turns into Special.
                            tag = valuestring 'what to do with TAG numbers?
                            GoTo done

                        Case "PN="
                            'check for end of options for this item:
DoInsert:
                            ' SUBTOTAL, TAX and RDI lines are not parts. They only open a subtotal
                            ' block and leave the pending part and its fields untouched until the
                            ' next real PN= line, which both closes the block and writes that
                            ' part.
                            If valuestring = "SUBTOTAL" Or valuestring = "TAX" Or valuestring = "RDI" Then
                                subtotalflag = 1
                                GoTo done
                            End If

                            If subtotalflag = 1 Then subtotalflag = 0

                            If onflag = 1 Then onflag = 0

                            If newrowflag = 1 Then

                                ' Item numbers count written rows from 1 in file order, before any
                                ' sort, so each ID stays tied to its position in the file.
                                itemnum = itemnum + 1

                                If tag = "" Then
                                    ' A row is written only when the next PN= line arrives, so the
                                    ' fields gathered since the previous PN= belong to the
                                    ' previous part. All of them are cleared afterwards, so a
                                    ' part that lacks a line leaves that field empty.
                                    table.Rows.Add(itemnum.ToString, "", "", partnum, partdesc, qty, unitlist, unitdealer, dealerpct, tagdesc, params.TrimEnd(";"))
                                Else
                                    table.Rows.Add(itemnum.ToString, "", "SPC", partnum, partdesc, qty, unitlist, unitdealer, dealerpct, tagdesc, params.TrimEnd(";"))
                                End If

                                If line Is Nothing Then
                                    partnum = ""
                                End If

                                ' The forced end-of-file insert has an empty idstring, so it
                                ' leaves through EndInsert instead of starting a new part. Jumping
                                ' out of the Using block still disposes the reader.
                                If idstring = "PN=" Then
                                    newrowflag = 0
                                    params = ""
                                    tag = ""
                                    partdesc = ""
                                    qty = ""
                                    unitlist = ""
                                    unitdealer = ""
                                    dealerpct = ""
                                    tagdesc = ""
                                Else
                                    GoTo EndInsert
                                End If

                            End If

                            onflag = 0

                            ' From here every field line up to the next PN= belongs to this part.
                            partnum = valuestring
                            newrowflag = 1
                            GoTo done

                        ' Field lines after a SUBTOTAL, TAX or RDI line are skipped, so totals
                        ' never overwrite the pending part's values. A repeated id keeps only its
                        ' last value.
                        Case "PD="
                            If subtotalflag <> 1 Then
                                partdesc = valuestring
                            End If

                        Case "QT="
                            If subtotalflag <> 1 Then
                                qty = valuestring
                            End If

                        Case "PL="
                            If subtotalflag <> 1 Then
                                unitlist = valuestring
                            End If


                        ' PB= and BP= both fill the unit dealer price, and B%= and P%= both fill
                        ' the percent. Whichever comes last for a part wins.
                        Case "PB="
                            If subtotalflag <> 1 Then
                                unitdealer = valuestring
                            End If

                        Case "B%="
                            If subtotalflag <> 1 Then
                                If valuestring <> "" Then
                                    ' Columns are untyped strings and are compared as text, so the
                                    ' percent is normalised first. For example, "45.000" becomes
                                    ' "45". An empty value leaves the percent as it was.
                                    dealerpct = CDbl(valuestring).ToString("G", Globalization.CultureInfo.InvariantCulture)
                                End If
                            End If

                        Case "BP="
                            If subtotalflag <> 1 Then
                                unitdealer = valuestring
                            End If

                        Case "P%="
                            If subtotalflag <> 1 Then
                                If valuestring <> "" Then
                                    dealerpct = CDbl(valuestring).ToString("G", Globalization.CultureInfo.InvariantCulture)
                                End If
                            End If

                        ' U1= and TG= share tagdesc, upper-cased, and the later line wins.
                        Case "U1="
                            If subtotalflag <> 1 Then
                                tagdesc = valuestring.ToUpper 'what to do with TAG numbers? for now we use U1
                            End If

                        Case "TG="
                            If subtotalflag <> 1 Then
                                tagdesc = valuestring.ToUpper  'what to do with TAG numbers? for now we use U1
                            End If

                        ' Option codes accumulate in file order, each followed by a semicolon. The
                        ' insert trims the last one, so codes A and B give "A;B".
                        Case "ON="
                            If subtotalflag <> 1 Then
                                onflag = 1

                                params = params + valuestring + ";"

                            End If

                    End Select
done:
                    line = fileReader.ReadLine

                    'If we hit the end of the file but have a part number in our var, then force insertion.
                    ' The last line's id and value are cleared first, so the insert ends the read
                    ' instead of taking that line again.
                    If (line Is Nothing) AndAlso (partnum <> "") Then
                        idstring = ""
                        valuestring = ""
                        GoTo DoInsert
                    End If
                Loop
            End Using

EndInsert:
            ' With defaultmfg 2, rows are ordered by part number as text, so IDs no longer run in
            ' order. CompareRows in that mode looks parts up by number.
            If My.Settings.defaultmfg = 2 Then 'Sorting
                table.DefaultView.Sort = "SIF_PN ASC"
            End If

            ' ToTable copies the rows in the view's order, which is how the sort becomes the real
            ' row order.
            table = table.DefaultView.ToTable

        Catch ex As Exception
            frmMain.Cursor = Cursors.Default
            MsgBox(ex.ToString)
        End Try

        frmMain.Cursor = Cursors.Default

        Return table
    End Function

    ''' <summary>
    ''' Builds one row per ORDER_LINE under the ORDER_ACKNOWLEDGEMENT root, using the same columns
    ''' as SIFToDT so the two tables line up by index. A missing child element makes the member
    ''' access on Nothing throw, and a non-numeric SEQ_NUMBER fails the conversion. Either way the
    ''' catch shows the exception and returns the rows built so far.
    ''' </summary>
    Public Shared Function XMLToDT(ByVal xmlfile As String) As DataTable
        frmMain.Cursor = Cursors.WaitCursor
        Dim columns As String() = New String() {"ID", "STATUS", "ERROR", "SIF_PN", "SIF_PD", "SIF_QT", "SIF_PL", "SIF_PB", "SIF_B", "SIF_U1", "SIF_ON"}
        Dim table As New DataTable

        For Each column As String In columns
            table.Columns.Add(column)
        Next

        Try
            Dim xmldoc As XmlDocument = New XmlDocument
            ' With no resolver, external resources referenced by the document, such as an external
            ' DTD, are not fetched during Load.
            xmldoc.XmlResolver = Nothing
            Dim itemnum As Integer = 0

            xmldoc.Load(xmlfile)

            Dim nodelist As XmlNodeList = xmldoc.SelectNodes("/ORDER_ACKNOWLEDGEMENT/PRODUCT_CHARGES/ORDER_LINES/ORDER_LINE")
            ' Tag descriptions sit in a separate ORDER_TAGS list and are joined to order lines by
            ' TAG_NUMBER below.
            Dim taglist As XmlNodeList = xmldoc.SelectNodes("/ORDER_ACKNOWLEDGEMENT/ORDER_TAGS/ORDER_TAG")

            For Each itemnode As XmlNode In nodelist

                Dim partstatus As String = ""
                Dim seqnum As Integer = CType(itemnode.SelectSingleNode("SEQ_NUMBER").InnerText, Integer)
                Dim partnum As String = itemnode.SelectSingleNode("PRODUCT_CODE").InnerText
                Dim partdesc As String = itemnode.SelectSingleNode("PRODUCT_DESCRIPTION").InnerText
                Dim qty As String = itemnode.SelectSingleNode("ORDER_QUANTITY").InnerText
                Dim unitlist As String = itemnode.SelectSingleNode("UNIT_LIST_PRICE").InnerText
                Dim unitdealer As String = itemnode.SelectSingleNode("UNIT_NET_PRICE").InnerText
                Dim dealerpct As String = itemnode.SelectSingleNode("DISCOUNT_PERCENT").InnerText
                Dim attributes As String = ""
                Dim tagdesc As String = ""

                Dim tagnum As String = itemnode.SelectSingleNode("TAG_NUMBER").InnerText

                ' The first ORDER_TAG with the same number supplies the description. With no
                ' match, the Tag 1 column stays empty.
                For Each tagnode As XmlNode In taglist
                    If tagnum = tagnode.SelectSingleNode("TAG_NUMBER").InnerText Then
                        tagdesc = tagnode.SelectSingleNode("TAG_FIELD_1_DESCRIPTION").InnerText
                        Exit For
                    End If
                Next

                'moving XML attributes to be part of the ON= group
                Dim attributenodelist As XmlNodeList = itemnode.Item("FEATURES").ChildNodes

                ' Each feature's SYSVALUE is joined with semicolons in document order, the same
                ' form SIFToDT builds from ON= lines. The two strings therefore compare equal only
                ' when the codes and their order match.
                For Each attributenode As XmlNode In attributenodelist
                    attributes = attributes + attributenode.SelectSingleNode("SYSVALUE").InnerText + ";"
                Next

                Dim checkspec As String = ""
                ' A backslash anywhere in the product code marks the row SPC, the XML counterpart
                ' of a tagged SIF part.
                If partnum.Contains("\") Then checkspec = "SPC"

                itemnum = itemnum + 1

                ' This assumes SEQ_NUMBER counts up from 1. Gaps get blank MISSING rows so that
                ' row index i holds sequence i+1. For example, sequences 1, 2, 5 give rows 1, 2, 3
                ' MISSING, 4 MISSING, 5. A repeated or lower number takes the next row.
                Do While (itemnum < seqnum)
                    table.Rows.Add(itemnum.ToString, partstatus, "MISSING", "", "", "", "", "", "", "", "")
                    itemnum = itemnum + 1
                Loop

                table.Rows.Add(itemnum.ToString, partstatus, checkspec, partnum, partdesc, qty, unitlist, unitdealer, dealerpct, tagdesc, attributes.TrimEnd(";"))

            Next

            ' No sort is set here, so the copy keeps the sequence order built above.
            table = table.DefaultView.ToTable

        Catch ex As Exception
            frmMain.Cursor = Cursors.Default
            MsgBox(ex.ToString)
        End Try
        frmMain.Cursor = Cursors.Default
        Return table
    End Function

    ''' <summary>
    ''' Walks the SIF table by index, makes sure the XML table has a row at each index, then marks
    ''' differences in both ERROR columns. Rows are compared by position. Inserting a placeholder at
    ''' rowindex pushes every later XML row down one, which realigns it with the next SIF row.
    ''' </summary>
    Public Shared Sub CompareRows(siftable As DataTable, xmltable As DataTable)

        'Business
        If My.Settings.defaultmfg = 1 Then
            ' A longer second table only triggers a warning. Its rows beyond the SIF table's count
            ' are never compared.
            If xmltable.Rows.Count > siftable.Rows.Count Then MsgBox("You have more items in your XML than your SIF. You may have an issue.", MsgBoxStyle.Exclamation)
        Else
            If xmltable.Rows.Count > siftable.Rows.Count Then MsgBox("You have more items in your LanleVel SIF than your other SIF. You may have an issue.", MsgBoxStyle.Exclamation)
        End If

        Dim foundrows() As DataRow

        For rowindex As Integer = 0 To siftable.Rows.Count - 1

            foundrows = Nothing

            'Business
            If My.Settings.defaultmfg = 1 Then
                ' This is a text LIKE match on ID, so SIF ID "1" counts as found whenever any XML
                ' ID contains a 1, such as "1", "10" or "21". Quotes are doubled for the filter
                ' syntax.
                foundrows = xmltable.Select("ID like '%" & siftable.Rows(rowindex)("ID").ToString.Replace("'", "''") & "%'")
            ElseIf My.Settings.defaultmfg = 2 Then 'LanleVel
                ' Part numbers must match whole, so a part is not found inside a longer one.
                foundrows = xmltable.Select("SIF_PN = '" & siftable.Rows(rowindex)("SIF_PN").ToString.Replace("'", "''") & "'")
            End If
            ' The lookup only decides whether a placeholder is needed; the comparison below always
            ' pairs rows at the same index. For example, with SIF parts A, B, C and XML parts A,
            ' C, B is not found, so a blank MISSING row goes in at index 1 and C moves to index 2.
            If foundrows.Count = 0 Then
                Dim newrow As DataRow = xmltable.NewRow
                newrow("ERROR") = "MISSING"
                xmltable.Rows.InsertAt(newrow, rowindex)
            End If

            ' Both directions are needed because each call writes only into the ERROR column of
            ' its first table.
            SetErrorMsg(siftable, xmltable, rowindex)
            SetErrorMsg(xmltable, siftable, rowindex)

        Next

        ' Binding creates the grid columns, so the column settings below must come after it.
        frmMain.DataGridView1.DataSource = siftable
        frmMain.DataGridView2.DataSource = xmltable

        frmMain.DataGridView1.Columns("STATUS").Visible = False
        frmMain.DataGridView2.Columns("STATUS").Visible = False

        With frmMain.DataGridView1

            .Columns("ID").HeaderText = ""
            .Columns("ERROR").HeaderText = "Difference"
            .Columns("SIF_PN").HeaderText = "Part Number"
            .Columns("SIF_PD").HeaderText = "Part Description"
            .Columns("SIF_QT").HeaderText = "Qty"
            .Columns("SIF_PL").HeaderText = "Unit List"
            .Columns("SIF_ON").HeaderText = "Option Codes"
            .Columns("SIF_PB").HeaderText = "Unit Dealer"
            .Columns("SIF_B").HeaderText = "Dealer %"
            .Columns("SIF_U1").HeaderText = "Tag 1"

            .Columns("ID").AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
            .Columns("ERROR").AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
            .Columns("SIF_PN").AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
            .Columns("SIF_PD").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            .Columns("SIF_PD").DefaultCellStyle.WrapMode = DataGridViewTriState.True
            .Columns("SIF_PD").MinimumWidth = 300
            .Columns("SIF_QT").AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
            .Columns("SIF_PL").AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
            .Columns("SIF_ON").AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
            .Columns("SIF_PB").AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
            .Columns("SIF_B").AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
            .Columns("SIF_U1").AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
        End With

        ' The first grid sizes to its content. The second has auto-sizing off, so the widths
        ' MatchDGV copies from the first are not recalculated.
        With frmMain.DataGridView2

            .Columns("ID").HeaderText = ""
            .Columns("ERROR").HeaderText = "Difference"
            .Columns("SIF_PN").HeaderText = "Part Number"
            .Columns("SIF_PD").HeaderText = "Part Description"
            .Columns("SIF_QT").HeaderText = "Qty"
            .Columns("SIF_PL").HeaderText = "Unit List"
            .Columns("SIF_ON").HeaderText = "Option Codes"
            .Columns("SIF_PB").HeaderText = "Unit Dealer"
            .Columns("SIF_B").HeaderText = "Dealer %"
            .Columns("SIF_U1").HeaderText = "Tag 1"

            .Columns("ID").AutoSizeMode = DataGridViewAutoSizeColumnMode.None
            .Columns("ERROR").AutoSizeMode = DataGridViewAutoSizeColumnMode.None
            .Columns("SIF_PN").AutoSizeMode = DataGridViewAutoSizeColumnMode.None
            .Columns("SIF_PD").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            .Columns("SIF_PD").DefaultCellStyle.WrapMode = DataGridViewTriState.True
            .Columns("SIF_PD").MinimumWidth = 300
            .Columns("SIF_QT").AutoSizeMode = DataGridViewAutoSizeColumnMode.None
            .Columns("SIF_PL").AutoSizeMode = DataGridViewAutoSizeColumnMode.None
            .Columns("SIF_ON").AutoSizeMode = DataGridViewAutoSizeColumnMode.None
            .Columns("SIF_PB").AutoSizeMode = DataGridViewAutoSizeColumnMode.None
            .Columns("SIF_B").AutoSizeMode = DataGridViewAutoSizeColumnMode.None
            .Columns("SIF_U1").AutoSizeMode = DataGridViewAutoSizeColumnMode.None
        End With

        ' Runs after both grids are bound and styled, so the copied sizes reflect the first grid's
        ' auto-sizing.
        MatchDGV(frmMain.DataGridView1, frmMain.DataGridView2)

        ' Header panels are filled only for defaultmfg 1; otherwise their tabs are hidden.
        If My.Settings.defaultmfg = 1 Then
            frmMain.C1DockingTabPage3.TabVisible = True
            frmMain.C1DockingTabPage4.TabVisible = True

            ReadTekHeaders(frmMain.myxml, frmMain.mysif)

        Else
            frmMain.C1DockingTabPage3.TabVisible = False
            frmMain.C1DockingTabPage4.TabVisible = False
        End If

        Dim errorcount As Integer = 0

        ' Only the XML table is counted. MISSING placeholders count as errors, while Special rows
        ' do not.
        For Each row As DataRow In xmltable.Rows
            If (row("ERROR").ToString <> "") And (row("ERROR").ToString <> "Special") Then
                errorcount = errorcount + 1
            End If
        Next

        If My.Settings.defaultmfg = 1 Then
            If errorcount <> 0 Then MsgBox("You have " & errorcount.ToString & " error(s) in your Teknion XML file.", MsgBoxStyle.Exclamation)
        Else
            If errorcount <> 0 Then MsgBox("You have " & errorcount.ToString & " error(s) in your SIF file.", MsgBoxStyle.Exclamation)
        End If

    End Sub


    ''' <summary>
    ''' Copies each column width and row height from the first grid to the second by index, which
    ''' assumes both grids have the same column order. Any exception, such as the second grid having
    ''' fewer rows, is swallowed and stops the copying at that point. The function returns True in
    ''' every case.
    ''' </summary>
    Public Shared Function MatchDGV(ByRef sifgrid As DataGridView, ByRef xmlgrid As DataGridView) As Boolean
        Try

            sifgrid.ClearSelection()
            xmlgrid.ClearSelection()

            For column As Integer = 0 To sifgrid.Columns.Count - 1
                xmlgrid.Columns(column).Width = sifgrid.Columns(column).Width
            Next

            For row As Integer = 0 To sifgrid.Rows.Count - 1
                xmlgrid.Rows(row).Height = sifgrid.Rows(row).Height
            Next

        Catch ex As Exception
        End Try
        Return True

    End Function

    ''' <summary>
    ''' Scans the SIF file's header lines. For each line whose id appears in the current header
    ''' table, it adds a label pair at the same position: the SIF value on Panel1 and the XML value
    ''' at that table row's XPath on Panel2. Section lines switch the header table to one from
    ''' clsVars and add a bold caption pair. Reading stops at the first END/OE, CTB Dealer or CTB
    ''' Dealer_Contact line, or at end of file.
    ''' </summary>
    Public Shared Sub ReadTekHeaders(ByVal xmlfile As String, ByVal siffile As String)

        ' Earlier labels are removed first, so calling this again replaces the panels' contents.
        frmMain.Panel1.Controls.Clear()
        frmMain.Panel2.Controls.Clear()

        Using fileReader As StreamReader = New StreamReader(siffile)
            Dim line As String = fileReader.ReadLine

            'Teknion
            Dim headers(,) As String = (New String(,) {{"", "", ""}})

            ' Every label pair takes the current y and moves it down 20 pixels. The first pair
            ' sits at y 15, the next at 35, then 55, all at x 10.
            Dim sifstartheaders As Integer = 15
            Dim spacing As Integer = 10

            Dim tekpoint As New System.Drawing.Point(spacing, sifstartheaders)

            Do Until line Is Nothing

                Dim idstring As String = ""
                Dim valuestring As String = ""
                Dim headername As String = ""

                Try
                    idstring = line.Substring(0, 3)
                    ' The value starts at index 4, one character past the three-character id. On a
                    ' short line, idstring and valuestring stay empty.
                    valuestring = line.Substring(4, line.Length - 4)
                Catch
                End Try

                If (idstring = "END") And (valuestring = "OE") Then Exit Do
                If (idstring = "CTB") And (valuestring = "Dealer") Then Exit Do
                If (idstring = "CTB") And (valuestring = "Dealer_Contact") Then Exit Do

                ' The value starts one character past the id, so the character right after "OE="
                ' is not part of valuestring, and this test is written against the rest.
                If (idstring = "OE=") And (valuestring = "eknionOrderEntry") Then
                    headers = clsVars.headerfields
                    ' The caption is the display column of the section table's first row.
                    headername = headers.GetValue(0, 2)
                    tekpoint = New System.Drawing.Point(spacing, sifstartheaders)
                    sifstartheaders = sifstartheaders + 20

                    Dim labelteknion1 As New Label
                    With labelteknion1
                        .Name = "tek1"
                        .Text = headername
                        .Location = tekpoint
                        .Font = New System.Drawing.Font(labelteknion1.Font, FontStyle.Bold)
                        .AutoSize = True
                    End With
                    Dim labelteknion2 As New Label
                    With labelteknion2
                        .Name = "tek2"
                        .Text = headername
                        .Location = tekpoint
                        .Font = New System.Drawing.Font(labelteknion2.Font, FontStyle.Bold)
                        .AutoSize = True
                    End With
                    frmMain.Panel1.Controls.Add(labelteknion1)
                    frmMain.Panel2.Controls.Add(labelteknion2)

                ElseIf (idstring = "CTB") And (valuestring = "Bill_To") Then
                    ' Bill_To here and Ship_To below work like the order-entry section, each with
                    ' its own clsVars table and label names.
                    headers = clsVars.billtofields
                    headername = headers.GetValue(0, 2)
                    tekpoint = New System.Drawing.Point(spacing, sifstartheaders)
                    sifstartheaders = sifstartheaders + 20

                    Dim labelteknion1 As New Label
                    With labelteknion1
                        .Name = "Bill_To1"
                        .Text = headername
                        .Location = tekpoint
                        .Font = New System.Drawing.Font(labelteknion1.Font, FontStyle.Bold)
                        .AutoSize = True
                    End With
                    Dim labelteknion2 As New Label
                    With labelteknion2
                        .Name = "Bill_To2"
                        .Text = headername
                        .Location = tekpoint
                        .Font = New System.Drawing.Font(labelteknion2.Font, FontStyle.Bold)
                        .AutoSize = True
                    End With
                    frmMain.Panel1.Controls.Add(labelteknion1)
                    frmMain.Panel2.Controls.Add(labelteknion2)
                ElseIf (idstring = "CTB") And (valuestring = "Ship_To") Then
                    headers = clsVars.Shiptofields
                    headername = headers.GetValue(0, 2)
                    tekpoint = New System.Drawing.Point(spacing, sifstartheaders)
                    sifstartheaders = sifstartheaders + 20

                    Dim labelteknion1 As New Label
                    With labelteknion1
                        .Name = "Ship_To1"
                        .Text = headername
                        .Location = tekpoint
                        .Font = New System.Drawing.Font(labelteknion1.Font, FontStyle.Bold)
                        .AutoSize = True
                    End With

                    Dim labelteknion2 As New Label
                    With labelteknion2
                        .Name = "Ship_To2"
                        .Text = headername
                        .Location = tekpoint
                        .Font = New System.Drawing.Font(labelteknion2.Font, FontStyle.Bold)
                        .AutoSize = True
                    End With
                    frmMain.Panel1.Controls.Add(labelteknion1)
                    frmMain.Panel2.Controls.Add(labelteknion2)

                End If

                ' Only the first header row whose id equals this line's id makes a label pair. The
                ' section line itself also runs through this loop with the table it just selected.
                For ctr As Integer = headers.GetLowerBound(0) To headers.GetUpperBound(0)

                    Dim xmlnodessearch As String = ""
                    Dim idnamesearch As String = headers.GetValue(ctr, 1)
                    Dim headername2 As String = ""

                    ' Fresh arrays are made for each header row. Only the matched slot gets a
                    ' label before both arrays are added to the panels.
                    Dim labelsarray1(headers.GetUpperBound(0)) As Label
                    Dim labelsarray2(headers.GetUpperBound(0)) As Label

                    If idnamesearch = idstring Then
                        'Teknion
                        xmlnodessearch = headers.GetValue(ctr, 0)
                        headername2 = headers.GetValue(ctr, 2)
                        tekpoint = New System.Drawing.Point(spacing, sifstartheaders)
                        sifstartheaders = sifstartheaders + 20

                        labelsarray1(ctr) = New Label
                        labelsarray1(ctr).Location = tekpoint
                        labelsarray1(ctr).Name = "lbl" + idnamesearch + "1"
                        labelsarray1(ctr).Text = headername2 + ": " + valuestring
                        labelsarray1(ctr).AutoSize = True
                        Dim xmlfieldval As String = ""

                        ' The XML file is loaded again for each matched field. A failed load, or
                        ' an XPath with no match, leaves the XML label showing only the caption
                        ' and colon.
                        Try
                            Dim xmldoc = New XmlDocument
                            xmldoc.XmlResolver = Nothing
                            xmldoc.Load(xmlfile)
                            xmlfieldval = xmldoc.SelectSingleNode(xmlnodessearch).InnerText
                        Catch
                        End Try

                        labelsarray2(ctr) = New Label
                        labelsarray2(ctr).Location = tekpoint
                        labelsarray2(ctr).Name = "lbl" + idnamesearch + "2"
                        ' Line breaks become spaces, so a multi-line XML value stays on one label
                        ' line.
                        labelsarray2(ctr).Text = headername2 + ": " + xmlfieldval.Replace(vbCr, " ").Replace(vbLf, " ")
                        labelsarray2(ctr).AutoSize = True
                        frmMain.Panel1.Controls.AddRange(labelsarray1)
                        frmMain.Panel2.Controls.AddRange(labelsarray2)
                        Exit For
                    End If
                Next

                line = fileReader.ReadLine

            Loop
        End Using
    End Sub

    ''' <summary>
    ''' Marks the row at rowindex of mytable1 by comparing it with the row at the same index of
    ''' mytable2, and writes only to mytable1's ERROR column. A pre-set SPC becomes Special, MISSING
    ''' stays as is, and neither is compared. Any exception, such as mytable2 having no row at
    ''' rowindex, is swallowed and leaves the rest of the row unmarked.
    ''' </summary>
    Public Shared Sub SetErrorMsg(mytable1 As DataTable, mytable2 As DataTable, rowindex As Integer)

        Try
            Dim offset As Integer = 0
            Dim mycolumnname As String
            Dim myothervalstring As String

            Dim myrow As DataRow = mytable1.Rows(rowindex)
            Select Case myrow("ERROR") 'is this a manual insert?
                Case "SPC"
                    'There is actually a part number that starts with SPC
                    myrow("ERROR") = "Special"
                    Exit Sub
                Case "MISSING"
                    myrow("ERROR") = "MISSING"
                    Exit Sub
            End Select

            For Each currentval As String In myrow.ItemArray
                ' Offsets 0 to 2 are ID, STATUS and ERROR, so comparison starts at SIF_PN. Columns
                ' are paired by position, which relies on both tables using the same column order.
                If offset > 2 Then 'skip first 3 columns

                    ' A MISSING placeholder's values are null and read as empty.
                    myothervalstring = mytable2.Rows(rowindex).Item(offset).ToString

                    ' The compare is on exact text, so "5" and "5.00" count as different.
                    If currentval <> myothervalstring Then
                        Dim errormsg As String = ""
                        mycolumnname = mytable1.Columns(offset).ColumnName
                        Select Case mycolumnname
                            Case "SIF_PN"
                                errormsg = "Part Number"
                            Case "SIF_PD"
                                errormsg = "Part Description"
                            Case "SIF_QT"
                                errormsg = "Qty"
                            Case "SIF_PL"
                                errormsg = "Unit List"
                            Case "SIF_ON"
                                errormsg = "Option Codes"
                            Case "SIF_PB"
                                ' The dealer price, percent and tag columns are reported only when
                                ' their My.Settings switch is on. Jumping to NextColumn still
                                ' advances the offset.
                                If My.Settings.compare_pb = False Then GoTo NextColumn
                                errormsg = "Unit Dealer"
                            Case "SIF_B"
                                If My.Settings.compare_b = False Then GoTo NextColumn
                                errormsg = "Dealer %"
                            Case "SIF_U1"
                                If My.Settings.compare_u1 = False Then GoTo NextColumn
                                errormsg = "Tag 1"
                        End Select
                        ' New names go in front of what is already there, and Trim drops the
                        ' trailing comma left by an empty ERROR. For example, a row differing in
                        ' Part Number and Qty ends as "Qty,Part Number", since columns are visited
                        ' in table order.
                        myrow("ERROR") = (errormsg & "," & myrow("ERROR")).Trim(",")
                    End If
                End If
NextColumn:
                offset = offset + 1
            Next

        Catch ex As Exception
        End Try
    End Sub


End Class
