''' <summary>
''' Tests Form1's table commands on rows put straight into dgClubs, with no port open. Each Club
''' constant holds five comma-separated cells, so Split fills a row and Rows joins it back for exact
''' comparison. Answer with a file name fills in a file dialog before clicking Open. Queued answers
''' are used in order.
''' </summary>
Public Class TableTests
    Private Const Club1 As String = "D,60,10,2,15:10:21 15/12/2026"
    Private Const Club2 As String = "I7,62,34,1,15:10:22 15/12/2026"
    Private Const Club3 As String = "P,63,45,0,15:10:23 15/12/2026"

    Private Shared Function WithRows(ParamArray rows As String()) As Form1
        Dim form As New Form1
        form.Show()
        For Each r In rows
            form.dgClubs.Rows.Add(r.Split(","c))
        Next
        Return form
    End Function

    ''' <summary>
    ''' RowCount - 1 leaves out the grid's new row, so a table with no clubs gives an empty array.
    ''' </summary>
    Private Shared Function Rows(form As Form1) As String()
        Return Enumerable.Range(0, form.dgClubs.RowCount - 1).Select(Function(i) String.Join(",", Enumerable.Range(0, 5).Select(Function(c) form.dgClubs(c, i).Value))).ToArray()
    End Function

    ''' <summary>
    ''' With no lines nothing is written, so the path names a file that is not there yet.
    ''' </summary>
    Private Shared Function NewFile(ParamArray lines As String()) As String
        Dim path = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".csv")
        If lines.Length > 0 Then IO.File.WriteAllLines(path, lines)
        Return path
    End Function

    <Fact>
    Public Sub SaveFileWritesEachRowAndAsksBeforeReplacingAFile()
        Dim path = NewFile()
        Using form = WithRows(Club1)
            ' The file dialog takes the first answer and the "File saved." box takes the second.
            Answer("Open", path)
            Answer("OK")
            form.SaveToolStripMenuItem.PerformClick()
            Assert.Equal({Club1}, IO.File.ReadAllLines(path))
            Assert.Equal("File saved.", Asked.Last())

            form.dgClubs.Rows.Add(Club2.Split(","c))
            ' The path now exists, so the form asks to replace it, and "No" leaves the file
            ' holding only Club1.
            Answer("Open", path)
            Answer("No")
            form.SaveToolStripMenuItem.PerformClick()
            Assert.Equal("File exists, replace it?", Asked.Last())
            Assert.Equal({Club1}, IO.File.ReadAllLines(path))
        End Using
    End Sub

    <Fact>
    Public Sub OpenFileReplacesTheRowsOnlyWhenAllowed()
        Dim path = NewFile(Club2, Club3)
        Using form = WithRows(Club1)
            Answer("Open", path)
            Answer("No")
            form.OpenToolStripMenuItem.PerformClick()
            Assert.Equal("This will replace all the datasets in table, continue?", Asked.Last())
            Assert.Equal({Club1}, Rows(form))

            Answer("Open", path)
            Answer("Yes")
            form.OpenToolStripMenuItem.PerformClick()
            Assert.Equal({Club2, Club3}, Rows(form))
        End Using
    End Sub

    <Fact>
    Public Sub OpenFileKeepsTheRowsReadBeforeALineWithTooManyFields()
        Dim path = NewFile(Club1, Club2 & ",extra", Club3)
        Using form = WithRows()
            Dim before = Asked.Count
            Answer("Open", path)
            Answer("OK")
            form.OpenToolStripMenuItem.PerformClick()
            ' Two boxes are expected, the file dialog and one error. The rows before the line with
            ' the extra field stay, and Club3 after it is never added.
            Assert.Equal(before + 2, Asked.Count)
            Assert.Equal({Club1, Club2}, Rows(form))
        End Using
    End Sub

    <Fact>
    Public Sub ClearDataGridAsksFirst()
        Using form = WithRows(Club1, Club2)
            Answer("No")
            form.btnClear.PerformClick()
            Assert.Equal("Clear all datasets?", Asked.Last())
            Assert.Equal({Club1, Club2}, Rows(form))

            Answer("Yes")
            form.btnClear.PerformClick()
            Assert.Empty(Rows(form))
            Assert.Equal("Datasets in table: 0", form.ToolStripStatusLabel1.Text)
        End Using
    End Sub

    <Fact>
    Public Sub DeleteRemovesTheSelectedRowsOnly()
        Using form = WithRows(Club1, Club2, Club3)
            ' ClearSelection drops the grid's own selection, so only the row selected next is
            ' removed.
            form.dgClubs.ClearSelection()
            form.dgClubs.Rows(1).Selected = True
            form.btnRemove.PerformClick()
            Assert.Equal({Club1, Club3}, Rows(form))

            form.dgClubs.ClearSelection()
            form.dgClubs.Rows(0).Selected = True
            form.DeleteToolStripMenuItem.PerformClick()
            Assert.Equal({Club3}, Rows(form))
            Assert.Equal("Datasets in table: 1", form.ToolStripStatusLabel1.Text)
        End Using
    End Sub

    <Fact>
    Public Sub CopyPutsTheSelectedRowsOnTheClipboard()
        Using form = WithRows(Club1, Club2, Club3)
            ' With row 1 current and selected, only Club2 should be copied. The cells come
            ' tab-separated, and "P" occurs only in Club3.
            form.dgClubs.CurrentCell = form.dgClubs(0, 1)
            form.dgClubs.Rows(1).Selected = True
            form.CopyToolStripMenuItem.PerformClick()
            Dim copied = Clipboard.GetText()
            Assert.Contains(Club2.Replace(","c, vbTab), copied)
            Assert.DoesNotContain("P", copied)
        End Using
    End Sub

    <Fact>
    Public Sub ClosingWithDataAsksToSave()
        Using form = WithRows(Club1)
            ' "Yes" to saving opens the save dialog, which "Cancel" shuts, so the form stays open.
            ' The question is second to last in Asked because the dialog is recorded after it.
            Answer("Yes")
            Answer("Cancel")
            form.Close()
            Assert.Equal("The data grid is not empty, save it?", Asked(Asked.Count - 2))
            Assert.True(form.Visible)

            Answer("No")
            form.Close()
            Assert.True(form.IsDisposed)
        End Using
    End Sub
End Class
