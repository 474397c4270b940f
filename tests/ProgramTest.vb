<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Each test starts with the default settings and a new main window, shown, and makes its own
''' small files.
''' </summary>
Public MustInherit Class ProgramTest
    Implements IDisposable

    ''' <summary>
    ''' The My.Forms default instance, so code reaching frmMain through the default instance sees
    ''' this same window.
    ''' </summary>
    Protected ReadOnly main As frmMain

    Protected Sub New()
        ' Reset on every run because My.Settings keeps values across tests in one process, which
        ' is also why tests don't run in parallel.
        My.Settings.defaultmfg = 1
        My.Settings.compare_pb = True
        My.Settings.compare_b = True
        My.Settings.compare_u1 = True
        ' After Dispose cleared the default instance, this creates a new form.
        main = My.Forms.frmMain
        main.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Setting a My.Forms default instance to Nothing disposes the form.
        My.Forms.frmMain = Nothing
    End Sub

    Protected Shared Function Save(text As String, extension As String) As String
        ' GetTempFileName creates an empty .tmp file. ChangeExtension gives another path, so the
        ' text goes to a new file with the extension the dialogs expect.
        Dim path As String = IO.Path.ChangeExtension(IO.Path.GetTempFileName(), extension)
        IO.File.WriteAllText(path, text)
        Return path
    End Function

    Protected Shared Function Sif(ParamArray lines As String()) As String
        ' CRLF between lines, with no newline after the last one.
        Return Save(String.Join(vbCrLf, lines), "sif")
    End Function

    Protected Shared Function Xml(header As String, lines As String, tags As String) As String
        Return Save("<ORDER_ACKNOWLEDGEMENT>" & header & "<PRODUCT_CHARGES><ORDER_LINES>" & lines &
                    "</ORDER_LINES></PRODUCT_CHARGES><ORDER_TAGS>" & tags & "</ORDER_TAGS></ORDER_ACKNOWLEDGEMENT>", "xml")
    End Function

    Protected Shared Function OrderLine(seq As Integer, code As String, qty As String, tag As String, ParamArray features As String()) As String
        ' Description, list price, net price and discount are fixed at Desk, 500, 250 and 50. Only
        ' sequence, code, quantity, tag and features vary.
        Return $"<ORDER_LINE><SEQ_NUMBER>{seq}</SEQ_NUMBER><PRODUCT_CODE>{code}</PRODUCT_CODE><PRODUCT_DESCRIPTION>Desk</PRODUCT_DESCRIPTION>" &
               $"<ORDER_QUANTITY>{qty}</ORDER_QUANTITY><UNIT_LIST_PRICE>500</UNIT_LIST_PRICE><UNIT_NET_PRICE>250</UNIT_NET_PRICE>" &
               $"<DISCOUNT_PERCENT>50</DISCOUNT_PERCENT><TAG_NUMBER>{tag}</TAG_NUMBER><FEATURES>" &
               String.Concat(features.Select(Function(f) $"<FEATURE><SYSVALUE>{f}</SYSVALUE></FEATURE>")) & "</FEATURES></ORDER_LINE>"
    End Function

    Protected Shared Function OrderTag(number As String, text As String) As String
        Return $"<ORDER_TAG><TAG_NUMBER>{number}</TAG_NUMBER><TAG_FIELD_1_DESCRIPTION>{text}</TAG_FIELD_1_DESCRIPTION></ORDER_TAG>"
    End Function

    Protected Shared Function Column(grid As DataGridView, name As String) As String()
        ' Calls ToString on each cell's Value, so it needs every cell in the column to hold a
        ' value.
        Return grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(name).Value.ToString()).ToArray()
    End Function
End Class
