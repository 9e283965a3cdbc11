Imports System.Globalization
Imports Janus.Windows.GridEX
Imports SmsManager

''' <summary>
''' Tests of Frm_SMS_Send over its queue grid. Rows left by other tests may also appear, so each
''' test finds its own rows by phone number.
''' </summary>
Public Class SendScreenTests
    Inherits UiTest

    ''' <summary>
    ''' Set per instance, so each test gets its own numbers: the prefix followed by 1 and by 2.
    ''' </summary>
    Private ReadOnly _prefix As String = NewTel()

    ''' <summary>Queues two messages of this test (prefix 1 and 2) and shows the send screen.</summary>
    Private Function ShowQueue(ByRef grid As GridEX) As Frm_SMS_Send
        ' Rows are inserted before the form is created so that its load picks them up.
        For i = 1 To 2
            Exec("INSERT INTO [T_SMS_Ready_To_Send] ([Tel], [Message]) VALUES (@t, @m)", "t", _prefix & i, "m", "message " & i)
        Next
        Dim frm As New Frm_SMS_Send
        frm.Show()
        grid = Find(Of GridEX)(frm, "grid")
        Return frm
    End Function

    Private Function RowOf(ByVal grid As GridEX, ByVal i As Integer) As DataGridViewRow
        ' Returns Nothing once the row has left the grid; the Send and Delete tests rely on this
        ' to check removal.
        Return grid.Rows.Cast(Of DataGridViewRow).FirstOrDefault(Function(r) r.Cells("Tel").Value = _prefix & i)
    End Function

    Private Function Queued(ByVal i As Integer) As Boolean
        ' True only when exactly one queued row has this number.
        Return CInt(Scalar("SELECT COUNT(*) FROM [T_SMS_Ready_To_Send] WHERE [Tel] = @t", "t", _prefix & i)) = 1
    End Function

    <Fact>
    Public Sub Load_ShowsTheCreditAndTheQueue()
        Dim credit = New BRIREVIA.Library.SMS.Manager("hospital", "hospital-pass")
        Dim grid As GridEX = Nothing
        Dim before = credit.GetCredit()
        Using frm = ShowQueue(grid)
            Dim shown = CDbl(frm.lblCredit.Text)
            ' The credit may drop between the two readings, so the label only has to lie between
            ' the later and the earlier value.
            Assert.InRange(shown, credit.GetCredit(), before)
            Assert.Equal(grid.RecordCount.ToString(), frm.lblReadyToSend.Text)
            Assert.NotNull(RowOf(grid, 1))
            Assert.Equal("message 2", RowOf(grid, 2).Cells("Message").Value)
        End Using
    End Sub

    <Fact>
    Public Sub Filter_NarrowsByPhoneNumber()
        Dim grid As GridEX = Nothing
        Using frm = ShowQueue(grid)
            Dim all = grid.RecordCount
            frm.txtFilter.Text = _prefix
            ' Only this test's two rows are expected to start with its random prefix.
            Assert.Equal(2, grid.RecordCount)
            frm.txtFilter.Text = _prefix & "2"
            Assert.Equal("message 2", grid.Rows.Cast(Of DataGridViewRow).Single().Cells("Message").Value)
            frm.txtFilter.Text = ""
            ' Clearing the filter must restore the full count taken before filtering.
            Assert.Equal(all, grid.RecordCount)
        End Using
    End Sub

    <Fact>
    Public Sub Send_SendsTheCheckedRowsAndArchivesThem()
        Dim grid As GridEX = Nothing
        Using frm = ShowQueue(grid)
            ' Column 0 holds the row's check box. Only row 1 is checked, so row 2 must stay
            ' queued.
            RowOf(grid, 1).Cells(0).Value = True
            frm.btnSend.PerformClick()
            Assert.False(Queued(1))
            Assert.True(Queued(2))
            Assert.Null(RowOf(grid, 1))
            Dim row = Table("SELECT * FROM [T_SMS_Sent_Archive] WHERE [To] = @t", "t", _prefix & "1").Rows.Cast(Of DataRow).Single()
            Assert.Equal("message 1", row("Message"))
            Assert.True(CLng(row("RecId")) > 0)
            Dim pc As New PersianCalendar
            Assert.Equal(pc.GetYear(Now).ToString("0000") & "/" & pc.GetMonth(Now).ToString("00") & "/" & pc.GetDayOfMonth(Now).ToString("00"), Trim(row("Date")))
            Assert.Matches("^\d\d:\d\d$", Trim(row("Time")))
        End Using
    End Sub

    <Fact>
    Public Sub Delete_RemovesTheCheckedRows()
        Dim grid As GridEX = Nothing
        Using frm = ShowQueue(grid)
            RowOf(grid, 2).Cells(0).Value = True
            frm.btnDelete.PerformClick()
            Assert.True(Queued(1))
            Assert.False(Queued(2))
            Assert.Null(RowOf(grid, 2))
        End Using
    End Sub

    <Theory>
    <InlineData(DialogResult.Yes)>
    <InlineData(DialogResult.No)>
    Public Sub DeleteKey_AsksBeforeTakingTheRowOffTheList(ByVal answer As DialogResult)
        Dim grid As GridEX = Nothing
        Using frm = ShowQueue(grid)
            Dim all = grid.RecordCount
            grid.CurrentCell = RowOf(grid, 1).Cells("Tel")
            ' The Delete key shows one confirmation box. Yes takes the row off the grid and No
            ' keeps it, and the ready-to-send label follows the count either way.
            OnMessageBoxes(1, answer)
            Raise(grid, "ProcessDataGridViewKey", New KeyEventArgs(Keys.Delete))
            Dim left = If(answer = DialogResult.Yes, all - 1, all)
            Assert.Equal(left, grid.RecordCount)
            Assert.Equal(left.ToString(), frm.lblReadyToSend.Text)
        End Using
    End Sub

End Class
