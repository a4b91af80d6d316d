''' <summary>
''' Drives Form1 against a GaugeStandIn process whose port path is typed into ComboBox1 before
''' cmdSwitch is clicked. Gauge replies reach the grid and status bar after the click returns, so
''' those checks go through WaitFor. Boxes are answered by calling Answer before the click that
''' raises them. Row counts include the grid's empty new row, so one reading gives RowCount 2.
''' </summary>
Public Class PortTests
    Private Shared Function OpenOn(gauge As GaugeStandIn) As Form1
        Dim form As New Form1
        form.Show()
        form.ComboBox1.Text = gauge.Port
        form.cmdSwitch.PerformClick()
        Return form
    End Function

    ''' <summary>
    ''' Joins the first four cells of row i, so the reading "I7:62,34,1" is expected as
    ''' "I7,62,34,1". Cell 4, the time stamp, is left out since it differs each run.
    ''' </summary>
    Private Shared Function Row(form As Form1, i As Integer) As String
        Return String.Join(",", Enumerable.Range(0, 4).Select(Function(c) form.dgClubs(c, i).Value))
    End Function

    <Fact>
    Public Sub OpenPortEnablesTheDeviceButtonsAndClosePortDisablesThem()
        Using gauge As New GaugeStandIn("D:60,10,2"), form = OpenOn(gauge)
            Assert.Equal("Close Port", form.cmdSwitch.Text)
            Assert.True(form.btnReadOne.Enabled AndAlso form.btnReadAll.Enabled AndAlso form.Button1.Enabled)

            form.cmdSwitch.PerformClick()
            Assert.Equal("Open Port", form.cmdSwitch.Text)
            Assert.False(form.btnReadOne.Enabled OrElse form.btnReadAll.Enabled OrElse form.Button1.Enabled)

            ' The port opens again and still answers.
            form.cmdSwitch.PerformClick()
            form.btnReadOne.PerformClick()
            Assert.True(WaitFor(Function() form.dgClubs.RowCount = 2))
        End Using
    End Sub

    <Fact>
    Public Sub OpenPortOnAPortThatIsNotThereSaysSo()
        Using form As New Form1
            form.Show()
            form.ComboBox1.Text = IO.Path.Combine(IO.Path.GetTempPath(), "no-such-port")
            ' The error box is modal, so its answer must be queued before the click, or
            ' PerformClick would not return.
            Answer("OK")
            form.cmdSwitch.PerformClick()
            Assert.NotEmpty(Asked.Last())
            Assert.Equal("Open Port", form.cmdSwitch.Text)
            Assert.False(form.btnReadOne.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub ReadCurrentAddsTheClubOnTheGaugeWithATimeStamp()
        ' "ta" replies with the last line of the readings, so only I7 is expected, not D.
        Using gauge As New GaugeStandIn("D:60,10,2", "I7:62,34,1"), form = OpenOn(gauge)
            form.btnReadOne.PerformClick()
            Assert.True(WaitFor(Function() form.dgClubs.RowCount = 2))
            Assert.Equal("I7,62,34,1", Row(form, 0))
            ' ParseExact throws on any other format, which fails the test without an Assert.
            Date.ParseExact(form.dgClubs(4, 0).Value, "HH:mm:ss dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture)
            Assert.True(WaitFor(Function() form.ToolStripStatusLabel1.Text = "Datasets in table: 1"))
        End Using
    End Sub

    <Fact>
    Public Sub ReadDeviceMemoryAddsARowPerReadingAndResetEmptiesIt()
        Using gauge As New GaugeStandIn("D:60,10,2", "I7:62,34,1", "P:63,45,0"), form = OpenOn(gauge)
            form.btnReadAll.PerformClick()
            ' Timer1 stopping marks the end of the memory read, and the rows keep the order of the
            ' gauge's memory.
            Assert.True(WaitFor(Function() Not form.Timer1.Enabled))
            Assert.Equal({"D,60,10,2", "I7,62,34,1", "P,63,45,0"}, Enumerable.Range(0, form.dgClubs.RowCount - 1).Select(Function(i) Row(form, i)))
            Assert.True(WaitFor(Function() form.ToolStripStatusLabel1.Text = "Datasets in table: 3"))

            Answer("Yes")
            form.Button1.PerformClick()
            Assert.Equal("This will clears all datasets in the device memory, continue?", Asked.Last())
            ' After "clm" the gauge's memory is empty, so a second read adds nothing and the three
            ' rows plus the new row remain.
            form.btnReadAll.PerformClick()
            Assert.True(WaitFor(Function() Not form.Timer1.Enabled))
            Assert.Equal(4, form.dgClubs.RowCount)
        End Using
    End Sub

    <Fact>
    Public Sub AReplyLineWithoutAColonGivesTheErrorAndKeepsEarlierRows()
        Using gauge As New GaugeStandIn("D:60,10,2", "bad"), form = OpenOn(gauge)
            ' Several lines from Read Device Memory, then the single line from Read Current.
            For Each read As Button In {form.btnReadAll, form.btnReadOne}
                ' Asked is shared across tests and passes, so counting first lets WaitFor see only
                ' this pass's box. Read Device Memory keeps the D row that came before "bad", and
                ' Read Current gets only "bad" and adds nothing.
                Dim before = Asked.Count
                Answer("OK")
                read.PerformClick()
                Assert.True(WaitFor(Function() Asked.Count > before))
                Assert.Equal("Error Reading, please try again!", Asked.Last())
                Assert.Equal(2, form.dgClubs.RowCount)
                Assert.Equal("D,60,10,2", Row(form, 0))
            Next
        End Using
    End Sub
End Class
