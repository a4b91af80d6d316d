' Talks to a device over a serial port and collects its readings into the dgClubs grid. Each read
' button clears a shared text buffer and sends a short command. Text that arrives is appended to
' that buffer under objReadLock and copied into txtDisplay on the UI thread. btnAdd then parses
' the display into grid rows, either on click or after Timer1 delays it when AutoAdd is checked.
' The grid is saved and loaded as comma-separated lines, always leaving out the grid's trailing
' new-row placeholder.
Imports System.IO
Imports System.IO.Ports

Public Class Form1
    ''' <summary>
    ''' Holds all text received since the last read command; the serial thread appends to it and the
    ''' UI thread resets it, both under objReadLock.
    ''' </summary>
    Private strReadData As String
    ''' <summary>
    ''' Same signature as myUI, so BeginInvoke can queue myUI with a two-element argument array.
    ''' </summary>
    Public Delegate Sub myUICallback(ByVal str As String, ByVal ctl As Control)
    ''' <summary>
    ''' Counts Timer1 ticks before the automatic parse.
    ''' </summary>
    Private intCounter As Integer = 0
    Private objReadLock As New Object

    ''' <summary>
    ''' RowCount &gt; 1 is used because the new-row placeholder always counts as one row. Setting
    ''' e.Cancel keeps the form open, so declining the file dialog, refusing to replace a file, or a
    ''' write error all leave the data in place. Answering No to saving lets the form close.
    ''' </summary>
    Private Sub Form1_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If dgClubs.RowCount > 1 Then
            If MsgBox("The data grid is not empty, save it?", MsgBoxStyle.YesNo) = vbYes Then
                If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
                    ' An empty file name neither saves nor cancels, so the form closes.
                    If Not OpenFileDialog1.FileName = "" Then
                        If File.Exists(OpenFileDialog1.FileName) = True Then
                            If MsgBox("The file already exists, replace it?", MsgBoxStyle.YesNo) = vbNo Then
                                e.Cancel = True
                                Exit Sub
                            End If
                        End If
                        Try
                            Using objFstreamW As StreamWriter = File.CreateText(OpenFileDialog1.FileName)
                                ' Stops at RowCount - 2 to skip the placeholder: with 3 data rows
                                ' RowCount is 4, so i runs 0 to 2.
                                For i As Integer = 0 To dgClubs.RowCount - 2
                                    ' Values are joined as they are, unquoted; an empty cell
                                    ' (Nothing) becomes empty text under &, so each line always
                                    ' has five fields.
                                    objFstreamW.WriteLine(
                                        dgClubs(0, i).Value & "," &
                                        dgClubs(1, i).Value & "," &
                                        dgClubs(2, i).Value & "," &
                                        dgClubs(3, i).Value & "," &
                                        dgClubs(4, i).Value)
                                Next
                            End Using
                            MsgBox("File Saved.")
                        Catch ex As Exception
                            MsgBox(ex.Message)
                            e.Cancel = True
                        End Try
                    End If
                Else
                    e.Cancel = True
                End If
            End If
        End If
    End Sub

    Private Sub Form1_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Dim port As String

        For Each port In SerialPort.GetPortNames()
            ComboBox1.Items.Add(port)
        Next
        ' Runs the add handler once at start, on whatever txtDisplay holds.
        btnAdd.PerformClick()
    End Sub
    Private Sub myUI(ByVal str As String, ByVal ctl As Control)
        ' This can be called from the serial thread. It re-enters itself on the UI thread through
        ' BeginInvoke, so the control is only written from the thread that owns it, and the serial
        ' thread never waits for a UI thread that may be closing the port.
        If Me.InvokeRequired Then
            Me.BeginInvoke(New myUICallback(AddressOf myUI), New Object() {str, ctl})
        Else
            ctl.Text = str
        End If
    End Sub
    Private Sub btnExit_Click(sender As System.Object, e As System.EventArgs) Handles btnExit.Click
        ' Closing the main form raises FormClosing, so a table that holds data is offered for saving.
        Me.Close()
    End Sub

    Private Sub cmdSwitch_Click(sender As System.Object, e As System.EventArgs) Handles cmdSwitch.Click
        Try

            ' The button caption doubles as the open/closed state, so the caption text must stay
            ' in step with the port.
            If cmdSwitch.Text = "Open Port" Then
                If Not ComboBox1.Text = "" Then
                    ' If the port is already open, nothing changes, including the caption.
                    If SerialPort1.IsOpen = False Then
                        ' ComboBox1 text can be typed as well as picked; an invalid name makes
                        ' Open throw, and the catch shows the message.
                        SerialPort1.PortName = ComboBox1.Text
                        SerialPort1.Open()
                        ' Mono never raises DataReceived, so there a thread watches the port instead.
                        If Type.GetType("Mono.Runtime") IsNot Nothing Then
                            ' A background thread does not keep the process alive, and the loop
                            ' ends by itself once IsOpen turns false.
                            Dim poll As New Threading.Thread(AddressOf PollSerialPort) With {.IsBackground = True}
                            poll.Start()
                        End If
                        btnAdd.Enabled = True
                        btnReadAll.Enabled = True
                        btnReadOne.Enabled = True
                        Button1.Enabled = True

                        cmdSwitch.Text = "Close Port"
                    End If
                End If
            Else
                ' The command buttons are disabled so no write is tried on the closed port.
                SerialPort1.Close()
                btnAdd.Enabled = False
                btnReadAll.Enabled = False
                btnReadOne.Enabled = False
                Button1.Enabled = False
                cmdSwitch.Text = "Open Port"
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Runs on a thread the port raises events on, or on the poll thread. The whole buffer is
    ''' pushed each time, so replies split across events join up: "A:1" then ",2" shows "A:1,2". The
    ''' lock stops a read button's reset from interleaving with an append.
    ''' </summary>
    Private Sub SerialPort1_DataReceived(sender As System.Object, e As System.IO.Ports.SerialDataReceivedEventArgs) Handles SerialPort1.DataReceived
        SyncLock objReadLock
            strReadData = strReadData + SerialPort1.ReadExisting()
            myUI(strReadData, txtDisplay)
        End SyncLock
    End Sub
    ''' <summary>
    ''' Under Mono this runs on its own thread while the port is open, and calls the DataReceived
    ''' handler whenever bytes wait. Closing the port, or the form, ends it.
    ''' </summary>
    Private Sub PollSerialPort()
        Try
            While SerialPort1.IsOpen
                ' Passing Nothing for e works because the handler never reads it.
                If SerialPort1.BytesToRead > 0 Then SerialPort1_DataReceived(SerialPort1, Nothing)
                ' Sleeping 10 ms between checks keeps the thread from spinning.
                Threading.Thread.Sleep(10)
            End While
        Catch
        End Try
    End Sub
    Private Sub btnReadOne_Click(sender As System.Object, e As System.EventArgs) Handles btnReadOne.Click
        SyncLock objReadLock
            strReadData = ""
        End SyncLock
        txtDisplay.Text = ""
        ' The buffer and the display are emptied before the command is sent, so the display shows
        ' only this reply.
        SerialPort1.WriteLine("ta")
        ' The timer delay gives the reply time to arrive before btnAdd parses it.
        If AutoAdd.Checked Then
            Timer1.Enabled = True
        End If
    End Sub

    Private Sub btnReadAll_Click(sender As System.Object, e As System.EventArgs) Handles btnReadAll.Click
        SyncLock objReadLock
            strReadData = ""
        End SyncLock
        txtDisplay.Text = ""
        ' Same steps as btnReadOne with a different command; a reply of several lines goes through
        ' btnAdd's multi-line branch.
        SerialPort1.WriteLine("td")
        If AutoAdd.Checked Then
            Timer1.Enabled = True
        End If
    End Sub
    Private Sub btnClear_Click(sender As System.Object, e As System.EventArgs) Handles btnClear.Click
        ' Rows.Clear leaves the placeholder row in place.
        If MsgBox("Clear all datasets?", MsgBoxStyle.YesNo) = vbYes Then dgClubs.Rows.Clear()

    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click

        Try
            If Not txtDisplay.Text = "" Then

                Dim aryData As String()
                Dim strFields As String()
                Dim strFields2 As String()
                Dim i, j, intNewRowNo As Integer

                ' Splitting on CRLF leaves a last piece after the final line break, usually empty.
                ' For "A:1,2,3" CRLF "B:4,5,6" CRLF the pieces are "A:1,2,3", "B:4,5,6" and "", so
                ' UBound is 2 and the loop runs i = 0 to 1.
                aryData = Split(txtDisplay.Text, vbNewLine)
                If UBound(aryData) > 1 Then
                    For i = 0 To UBound(aryData) - 1
                        ' A line without ":" stops the parse with a message, and rows already
                        ' added stay in the grid.
                        If InStr(aryData(i), ":") > 0 Then
                            strFields = Split(aryData(i), ":")
                            ' "A:1,2,3" gives column 0 "A", columns 1 to 3 "1", "2", "3", and
                            ' column 4 the timestamp; a fourth comma part would overwrite column
                            ' 4, and more would go past the last column and throw, which the catch
                            ' reports.
                            strFields2 = Split(strFields(1), ",")

                            dgClubs.Rows.Add()
                            ' The placeholder always stays last, so NewRowIndex - 1 is the row
                            ' just added.
                            intNewRowNo = dgClubs.NewRowIndex - 1
                            dgClubs.FirstDisplayedScrollingRowIndex = intNewRowNo
                            dgClubs(0, intNewRowNo).Value = strFields(0)
                            dgClubs(4, intNewRowNo).Value = Date.Now.ToString("HH:mm:ss dd/MM/yyyy")

                            For j = 0 To UBound(strFields2)
                                dgClubs(j + 1, intNewRowNo).Value = strFields2(j)
                            Next
                        Else
                            MsgBox("Error Reading, please try again!")
                            Exit Sub
                        End If

                    Next
                ElseIf InStr(aryData(i), ":") > 0 Then
                    strFields = Split(aryData(i), ":")
                    strFields2 = Split(strFields(1), ",")

                    dgClubs.Rows.Add()
                    intNewRowNo = dgClubs.NewRowIndex - 1
                    dgClubs.FirstDisplayedScrollingRowIndex = intNewRowNo
                    dgClubs(0, intNewRowNo).Value = strFields(0)
                    dgClubs(4, intNewRowNo).Value = Date.Now.ToString("HH:mm:ss dd/MM/yyyy")

                    For j = 0 To UBound(strFields2)
                        dgClubs(j + 1, intNewRowNo).Value = strFields2(j)
                    Next
                Else
                    MsgBox("Error Reading, please try again!")
                    Exit Sub
                End If

            End If

        Catch ex As Exception
            MsgBox(ex.Message)

        End Try

    End Sub

    Private Sub btnRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemove.Click
        ' Errors are skipped, for example when the selection includes the placeholder row, which
        ' cannot be removed.
        On Error Resume Next
        Dim row As DataGridViewRow
        If dgClubs.RowCount > 1 Then
            For Each row In dgClubs.SelectedRows
                dgClubs.Rows.Remove(row)
            Next
        End If

    End Sub


    ''' <summary>
    ''' Writes the same five-field format as the save on closing; answering No to replace just
    ''' returns.
    ''' </summary>
    Private Sub SaveToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles SaveToolStripMenuItem.Click
        If dgClubs.RowCount > 1 Then
            If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
                If Not OpenFileDialog1.FileName = "" Then
                    If File.Exists(OpenFileDialog1.FileName) = True Then
                        If MsgBox("File exists, replace it?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                            Exit Sub
                        End If
                    End If
                    Try
                        Using objFstreamW As StreamWriter = File.CreateText(OpenFileDialog1.FileName)
                            For i As Integer = 0 To dgClubs.RowCount - 2
                                objFstreamW.WriteLine(
                                    dgClubs(0, i).Value & "," &
                                    dgClubs(1, i).Value & "," &
                                    dgClubs(2, i).Value & "," &
                                    dgClubs(3, i).Value & "," &
                                    dgClubs(4, i).Value)
                            Next
                        End Using
                        MsgBox("File saved.")
                    Catch ex As Exception
                        MsgBox(ex.Message)
                    End Try
                End If
            End If
        End If
    End Sub

    Private Sub OpenToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles OpenToolStripMenuItem.Click
        If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            If Not OpenFileDialog1.FileName = "" And File.Exists(OpenFileDialog1.FileName) Then
                If dgClubs.RowCount > 1 Then
                    If MsgBox("This will replace all the datasets in table, continue?", MsgBoxStyle.YesNo) = vbNo Then Exit Sub
                End If
                Try
                    Using objFstreamR As New StreamReader(OpenFileDialog1.FileName)
                        Dim rowNum As Integer
                        Dim dataLine As String()
                        ' The grid is cleared only after the file has opened, so a file that fails
                        ' to open leaves the table as it was.
                        dgClubs.Rows.Clear()
                        Dim i As Integer
                        ' Peek returns -1 at end of file, which ends the loop.
                        While objFstreamR.Peek > 0
                            dgClubs.Rows.Add()
                            rowNum = dgClubs.NewRowIndex - 1
                            dgClubs.FirstDisplayedScrollingRowIndex = rowNum
                            ' Field i goes to column i; a line with more fields than columns
                            ' throws, and the rows read so far stay.
                            dataLine = Split(objFstreamR.ReadLine, ",")
                            ' Each row header shows its zero-based row index.
                            For i = 0 To UBound(dataLine)
                                ' Mono's row header cell takes only a string.
                                dgClubs.Rows(rowNum).HeaderCell.Value = CStr(rowNum)
                                dgClubs(i, rowNum).Value = dataLine(i)
                            Next
                        End While
                    End Using
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            End If
        End If
    End Sub

    Private Sub ExitToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Application.Exit()
    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        ' Sends the command only on Yes.
        If MsgBox("This will clears all datasets in the device memory, continue?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            SerialPort1.WriteLine("clm")
        End If
    End Sub

    Private Sub Timer1_Tick(sender As System.Object, e As System.EventArgs) Handles Timer1.Tick
        Try
            ' With the counter starting at 0, ticks 1 to 11 only count, and tick 12 parses, so the
            ' delay is twelve timer intervals.
            If intCounter <= 10 Then
                intCounter += 1
                Exit Sub
            End If
            Timer1.Enabled = False
            ' The counter is reset before parsing, and also in the catch, so the next read starts
            ' its count at zero.
            intCounter = 0
            btnAdd_Click(sender, e)
        Catch
            Timer1.Enabled = False
            intCounter = 0
        End Try
    End Sub

    Private Sub AboutToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        AboutBox1.ShowDialog()
    End Sub

    ''' <summary>
    ''' One handler serves both events because it takes the EventArgs base type; RowCount - 1 leaves
    ''' out the placeholder.
    ''' </summary>
    Private Sub dgClubs_RowStateChanged(sender As System.Object, e As System.EventArgs) Handles dgClubs.RowStateChanged, dgClubs.RowsRemoved
        ToolStripStatusLabel1.Text = "Datasets in table: " & (dgClubs.RowCount - 1)
    End Sub

    Private Sub DeleteToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles DeleteToolStripMenuItem.Click
        ' Same removal as btnRemove, reached from the menu.
        On Error Resume Next
        Dim row As DataGridViewRow
        If dgClubs.RowCount > 1 Then
            For Each row In dgClubs.SelectedRows
                dgClubs.Rows.Remove(row)
            Next
        End If

    End Sub

    Private Sub CopyToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles CopyToolStripMenuItem.Click
        ' Copies only when the current cell holds a value and at least one row is selected.
        If Not dgClubs.CurrentCell Is Nothing AndAlso Not dgClubs.CurrentCell.Value Is Nothing Then
            If dgClubs.SelectedRows.Count >= 1 Then
                Clipboard.SetDataObject(dgClubs.GetClipboardContent())
            End If
        End If
    End Sub
End Class
