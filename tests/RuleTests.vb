''' <summary>
''' The rules that the compare rests on: how clsSIF reads each file, marks the differences and
''' fails.
''' </summary>
Public Class RuleTests
    Inherits ProgramTest

    ''' <summary>
    ''' A DBNull field prints as nothing, so empty fields show as adjacent bars.
    ''' </summary>
    Private Shared Function Rows(table As DataTable) As String()
        Return table.Rows.Cast(Of DataRow).Select(Function(r) String.Join("|", r.ItemArray)).ToArray()
    End Function

    ' A read that never ends fails here instead of holding up the run.
    Private Shared Function Within(read As Func(Of DataTable)) As String()
        ' The read runs on a pool thread, and the result is only taken after the 10-second wait
        ' succeeds.
        Dim work As Task(Of DataTable) = Task.Run(read)
        Assert.True(work.Wait(10000), "The file was still being read after 10 seconds.")
        Return Rows(work.Result)
    End Function

    <Fact>
    Public Sub SifToDTWritesEachPartWhenTheNextBeginsAndNormalisesItsFields()
        Dim file As String = Sif("PN=B2", "PD=Beta", "QT=1", "PL=10", "PB=5", "B%=45.000", "U1=red", "ON=X", "ON=Y",
                                 "PN=SUBTOTAL", "PD=Total", "QT=99",
                                 "PN=A1", "XX=7", "PD=Alpha", "P%=12.50", "TG=blue")

        ' B2 is written when PN=SUBTOTAL begins, and the SUBTOTAL block gives no row. "45.000"
        ' becomes 45, red becomes RED, and the two ON values join as X;Y. A1's unknown XX line
        ' marks it SPC. P% lands in B%'s column and TG in U1's.
        Assert.Equal({"1|||B2|Beta|1|10|5|45|RED|X;Y", "2||SPC|A1|Alpha||||12.5|BLUE|"}, Rows(clsSIF.SIFToDT(file)))
        ' A trailing part with only a PN line is still written.
        Assert.Equal({"1|||B2|Beta|1|||||", "2|||C3|||||||"}, Within(Function() clsSIF.SIFToDT(Sif("PN=B2", "PD=Beta", "QT=1", "PN=C3"))))
        ' A SUBTOTAL at the end ends the last part without adding a row.
        Assert.Equal({"1|||B2|Beta|1|||||"}, Within(Function() clsSIF.SIFToDT(Sif("PN=B2", "PD=Beta", "QT=1", "PN=SUBTOTAL"))))
        My.Settings.defaultmfg = 2
        ' In mode 2 the rows come out sorted by part number but keep their sequence numbers.
        Assert.Equal({"2||SPC|A1|Alpha||||12.5|BLUE|", "1|||B2|Beta|1|10|5|45|RED|X;Y"}, Rows(clsSIF.SIFToDT(file)))
    End Sub

    <Fact>
    Public Sub XmlToDTTakesTagsAndFeaturesAndFillsGapsInTheSequence()
        Dim file As String = Xml("", OrderLine(1, "A1", "1", "2", "X", "Y") & OrderLine(3, "B\2", "2", "9"),
                                 OrderTag("1", "ONE") & OrderTag("2", "TWO"))

        ' Tag 2 takes ORDER_TAG 2's text, TWO. Sequence 2 is missing, so a MISSING row fills the
        ' gap. B\2 keeps its backslash but is marked SPC. Tag 9 has no ORDER_TAG, so its tag
        ' column stays empty.
        Assert.Equal({"1|||A1|Desk|1|500|250|50|TWO|X;Y", "2||MISSING||||||||", "3||SPC|B\2|Desk|2|500|250|50||"}, Rows(clsSIF.XMLToDT(file)))
        ' A repeated sequence 1 is read as 2, and empty tags give empty tag columns.
        Assert.Equal({"1|||A1|Desk|1|500|250|50||", "2|||B2|Desk|2|500|250|50||"}, Within(Function() clsSIF.XMLToDT(Xml("", OrderLine(1, "A1", "1", "") & OrderLine(1, "B2", "2", ""), ""))))
    End Sub

    <Fact>
    Public Sub CompareRowsListsDifferencesNewestFirstAndCountsMissingButNotSpecial()
        My.Settings.defaultmfg = 2
        Dim first As DataTable = clsSIF.SIFToDT(Sif("PN=A1", "PD=Alpha", "QT=1", "PN=B2", "PD=Beta", "PN=C3", "PD=Gamma"))
        ' A1 differs in quantity and description, B2 carries an unknown XX line, and C3 has no
        ' match against C33.
        Dim second As DataTable = clsSIF.SIFToDT(Sif("PN=A1", "PD=Other", "QT=2", "PN=B2", "XX=1", "PD=Beta", "PN=C33", "PD=Gamma"))

        Using user As New TestUser()
            clsSIF.CompareRows(first, second)
            ' Both of A1's differences share one cell. Special is shown but not counted, so the
            ' message says 2: A1 and MISSING.
            Assert.Equal({"Qty,Part Description", "Special", "MISSING", ""}, Column(main.DataGridView2, "ERROR"))
            Assert.Equal({"You have 2 error(s) in your SIF file."}, user.Messages)
        End Using
    End Sub

    <Fact>
    Public Sub AFileThatCannotBeReadShowsTheMessageAndKeepsTheRowsReadSoFar()
        Using user As New TestUser()
            ' The "Q" line without "=" stops the read, keeping A1 but not B2.
            Assert.Single(clsSIF.SIFToDT(Sif("PN=A1", "PD=Alpha", "PN=B2", "Q", "PN=C3")).Rows)
            ' An ORDER_LINE without its child elements stops the read after the first line.
            Assert.Single(clsSIF.XMLToDT(Xml("", OrderLine(1, "A1", "1", "1") & "<ORDER_LINE><SEQ_NUMBER>2</SEQ_NUMBER></ORDER_LINE>", "")).Rows)
            Assert.Equal(2, user.Messages.Count)
            ' Each message begins with the exception's type name.
            Assert.StartsWith("System.ArgumentOutOfRangeException", user.Messages(0))
            Assert.StartsWith("System.NullReferenceException", user.Messages(1))
        End Using
    End Sub
End Class
