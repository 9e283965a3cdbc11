' Lists the messages waiting in T_SMS_Ready_To_Send in a grid and lets the user send or delete the
' checked rows. On load it reads the SMS web service settings into the shared fields, shows the
' account credit and fills the grid. Sending goes through three passes: collect the checked rows
' by Id, send each one through Message, then delete and archive the rows that got a result. Every
' database call goes through the one DbRun instance, whose Error event restores the cursor and the
' buttons.
Imports System.Globalization
Imports System.ComponentModel
Imports Janus.Windows.GridEX
Imports BRIREVIA.UI.MessageBox
Imports BRIREVIA.Library.SMS
Imports BRIREVIA.General.Core
Imports DbRun

Friend Class Frm_SMS_Send

    ''' <summary>
    ''' Shared by every query on the form; any failed call raises Error and is handled in db_Error.
    ''' </summary>
    Private WithEvents db As New DbRun.DbRun(HospitalConnectionString)
    ''' <summary>
    ''' Filled from the first settings row in Frm_SMS_Send_Load; if that table is empty they stay
    ''' Nothing, and sending still uses them.
    ''' </summary>
    Private _username, _password, _from As String

    ''' <summary>
    ''' Reloads the pending list and is called again after each send or delete, so the grid and the
    ''' count label always show the table's current contents.
    ''' </summary>
    Private Sub LoadData()
        db.DO("SELECT * FROM T_SMS_Ready_To_Send", RunMode.Readonly)

        If db.Successful Then
            ' Added only to the in-memory table, not the database; the default value gives every
            ' loaded row SendStatus.عادی.
            Dim status As New DataColumn("STATUS", GetType(Integer))
            status.DefaultValue = SendStatus.عادی
            db.TableResult.Columns.Add(status)

            grid.DataSource = db.TableResult
            lblReadyToSend.Text = grid.RecordCount
        End If
    End Sub

    Private Sub Frm_SMS_Send_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        grid.FocusCellFormatStyle.BackColor = grid.SelectedFormatStyle.BackColor
        grid.FocusCellFormatStyle.ForeColor = grid.SelectedFormatStyle.ForeColor

        db.DO("SELECT * FROM T_SMS_WebService_Setting", RunMode.Readonly)
        ' Only the first settings row is read. The credit lookup runs only when that row exists.
        If db.Successful AndAlso db.TableResult.Rows.Count > 0 Then
            _username = db.TableResult.Rows(0)("Username") & ""
            _password = Cryptography.Decrypt(db.TableResult.Rows(0)("Password") & "")
            _from = db.TableResult.Rows(0)("SenderNumber") & ""

            Dim manager As New Manager(_username, _password)
            Try
                ' A failed credit call shows a message but does not stop the grid from loading.
                lblCredit.Text = manager.GetCredit() & ""

            Catch ex As Exception
                MMessageBox.Show("برقراری ارتباط با سامانه پیام کوتاه مقدور نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If

        LoadData()
    End Sub

    Private Sub grid_DeletingRecords(ByVal sender As Object, ByVal e As CancelEventArgs) Handles grid.DeletingRecords
        ' The grid deletes only when the confirmation does not return No.
        e.Cancel = MMessageBox.Show(MessageBoxStyle.Delete) = DialogResult.No
    End Sub

    Private Sub grid_RecordsDeleted(ByVal sender As Object, ByVal e As EventArgs) Handles grid.RecordsDeleted
        lblReadyToSend.Text = grid.RecordCount
    End Sub

    Private Sub btnSend_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSend.Click
        btnSend.Enabled = False
        btnDelete.Enabled = False
        Cursor = Cursors.WaitCursor

        ' Keyed by row Id, so each checked row must have a distinct Id; Dictionary.Add throws on a
        ' repeated key.
        Dim messages As IDictionary(Of Integer, SMS_Record) = New Dictionary(Of Integer, SMS_Record)
        Dim pc As New PersianCalendar

        'getting date time
        db.DO("SELECT GETDATE()", RunMode.ExecuteScalar)
        If db.Successful Then
            Dim crntDateTime As DateTime = db.ScalarResult

            ' Both values come from the server clock, so every archived row of one run shares
            ' them. For example, 9:05 becomes "09:05", and the date is written as Persian
            ' yyyy/MM/dd.
            Dim time As String = crntDateTime.Hour.ToString("00") & ":" & crntDateTime.Minute.ToString("00")
            Dim crntDate As String = String.Concat(pc.GetYear(crntDateTime).ToString("0000"), "/", pc.GetMonth(crntDateTime).ToString("00"), "/", pc.GetDayOfMonth(crntDateTime).ToString("00"))

            Dim msgMan As New Message(_username, _password, _from)
            Dim result As SendResult = Nothing
            Dim sentResults As New Dictionary(Of Integer, SendResult)

            Dim Checked() As GridEXRow = grid.GetCheckedRows

            If Checked.Length > 0 Then
                Dim breakOperation As Boolean = False

                'setting result
                For Each row As GridEXRow In Checked
                    ' Val turns the Id text into a number; an empty cell gives 0.
                    messages.Add(Val(row.Cells("Id").Value & ""), _
                                 New SMS_Record(row.Cells("Message").Value & "", _
                                                row.Cells("Tel").Value & ""))
                Next

                'sending
                For Each message As KeyValuePair(Of Integer, SMS_Record) In messages
                    result = Nothing
                    Try
                        result = msgMan.Send(message.Value.Message, New Recipient(message.Value.Tel))
                    Catch ex As Exception
                        ' Answering Yes sets breakOperation, which skips the second prompt below
                        ' and ends the loop. Answering No moves on to the next message.
                        If MMessageBox.Show("برقراری ارتباط با سامانه پیام کوتاه مقدور نمی باشد. آیا می خواهید عملیات ارسال قطع گردد؟", "خطا", MessageBoxButtons.YesNo, MessageBoxIcon.Error) = DialogResult.Yes Then
                            breakOperation = True
                        Else
                            ' Already asked for this message; the question below is not repeated.
                            Continue For
                        End If
                    End Try

                    ' A send that returns Nothing without throwing asks the same question once.
                    If result Is Nothing Then
                        If Not breakOperation Then
                            If MMessageBox.Show("برقراری ارتباط با سامانه پیام کوتاه مقدور نمی باشد. آیا می خواهید عملیات ارسال قطع گردد؟", "خطا", MessageBoxButtons.YesNo, MessageBoxIcon.Error) = DialogResult.Yes Then
                                breakOperation = True
                            End If
                        End If
                    Else
                        ' Status is set in the same step as sentResults, so the archive pass below
                        ' always finds a RecId for each row marked sent.
                        messages(message.Key).Status = True
                        sentResults(message.Key) = result
                    End If

                    ' Rows sent before the stop keep Status True and are still deleted and
                    ' archived below.
                    If breakOperation Then Exit For
                Next
            End If

            'Deleting and archive
            For Each message As KeyValuePair(Of Integer, SMS_Record) In messages
                If message.Value.Status Then
                    'deleting
                    db.DO("DELETE FROM [T_SMS_Ready_To_Send] WHERE ([Id] = @Id)", RunMode.Executive, _
                          New Parameter("Id", message.Key))

                    db.DO("INSERT INTO [T_SMS_Sent_Archive] ([C_User], [Date], [Time], [From], [To], [Message], [RecId]) VALUES (@C_User, @Date, @Time, @From, @To, @Message, @RecId)", RunMode.Executive, _
                          New Parameter("C_User", SqlDbType.Int, User_Code), _
                          New Parameter("Date", SqlDbType.Char, crntDate), _
                          New Parameter("Time", SqlDbType.Char, time), _
                          New Parameter("From", SqlDbType.NVarChar, _from), _
                          New Parameter("To", SqlDbType.NVarChar, message.Value.Tel), _
                          New Parameter("Message", SqlDbType.NVarChar, message.Value.Message), _
                          New Parameter("RecId", SqlDbType.NVarChar, sentResults(message.Key).RecId))
                End If
            Next

            ' Reloading after the send also clears the checks and refreshes the count.
            LoadData()
        End If

        Cursor = Cursors.Default
        btnSend.Enabled = True
        btnDelete.Enabled = True
        btnSend.Focus()
    End Sub

    ''' <summary>
    ''' Re-enables both buttons, because the handler that started the failing call may not get to
    ''' its own cleanup.
    ''' </summary>
    Private Sub db_Error(ByVal sender As Object, ByVal e As System.EventArgs) Handles db.Error
        System.Windows.Forms.Cursor.Current = Cursors.Default
        MMessageBox.Show(db.ErrorMessage)
        btnDelete.Enabled = True
        btnSend.Enabled = True
    End Sub

    Private Sub txtFilter_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtFilter.TextChanged
        ' An empty box shows all rows again; any other text keeps rows whose Tel contains it.
        If txtFilter.Text = "" Then
            grid.RootTable.RemoveFilter()
        Else
            grid.RootTable.ApplyFilter(New GridEXFilterCondition(grid.RootTable.Columns("Tel"), Janus.Windows.GridEX.ConditionOperator.Contains, txtFilter.Text))
        End If
    End Sub

    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnDelete.Click
        btnDelete.Enabled = False
        btnSend.Enabled = False
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

        Dim checked() As GridEXRow = grid.GetCheckedRows

        If checked.Length > 0 Then
            For Each row As GridEXRow In checked
                ' Runs one DELETE per checked row, with no confirmation prompt, unlike deleting
                ' directly in the grid.
                db.DO("DELETE FROM [T_SMS_Ready_To_Send] WHERE ([Id] = @Id)", RunMode.Executive, _
                          New Parameter("Id", SqlDbType.Int, row.Cells("Id").Value))
            Next

            ' Reloads only when something was checked, so the grid is refreshed only after
            ' deletes.
            LoadData()
        End If

        System.Windows.Forms.Cursor.Current = Cursors.Default
        btnDelete.Enabled = True
        btnSend.Enabled = True
        btnDelete.Focus()
    End Sub
End Class
