''' <summary>
''' Lists SMS template groups in a grid and lets the user add, edit or delete them, reloading the
''' grid after each successful change. A "query" column button runs the focused row's stored query.
''' For each result row, it fills the row's message template by replacing &lt;&lt;ColumnName&gt;&gt;
''' placeholders with that row's values, then queues the message under the phone number taken from
''' the column named in Tel_Field. The shared db instance holds each call's success flag and table,
''' so Successful is checked before the result is used. The send form opens after the query button
''' even when nothing was queued.
''' </summary>
Friend Class Frm_SMS_Template_Group

    Private WithEvents db As New DbRun.DbRun(HospitalConnectionString)

    Private Sub LoadData()
        db.DO("SELECT * FROM [T_SMS_Template_Group]", DbRun.RunMode.Table, Nothing)
        If db.Successful Then
            ' On failure the grid keeps its previous data.
            grid.DataSource = db.TableResult
        End If
    End Sub

    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        Dim frm As New Frm_SMS_Setting(Nothing)
        If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
            LoadData()
        End If
    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        If grid.RowCount > 0 Then
            ' Val turns an empty or non-numeric Id into 0.
            Dim frm As New Frm_SMS_Setting(CInt(Val(Me.grid.GetValue("Id") & "")))
            If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                LoadData()
            End If
        End If
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        If grid.RowCount > 0 AndAlso BRIREVIA.UI.MessageBox.MMessageBox.Show(BRIREVIA.UI.MessageBox.MessageBoxStyle.Delete) = Windows.Forms.DialogResult.Yes Then
            db.DO("DELETE FROM [T_SMS_Template_Group] WHERE ([Id] = @Id)", DbRun.RunMode.NonQuery, New DbRun.Parameter("Id", SqlDbType.Int, CInt(Val(Me.grid.GetValue("Id") & ""))))
            If db.Successful Then
                LoadData()
            End If
        End If
    End Sub

    Private Sub Frm_SMS_Template_Group_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        grid.FocusCellFormatStyle.BackColor = grid.SelectedFormatStyle.BackColor
        grid.FocusCellFormatStyle.ForeColor = grid.SelectedFormatStyle.ForeColor
        LoadData()
    End Sub

    Private Sub grid_ColumnButtonClick(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles grid.ColumnButtonClick
        If e.Column.Key.ToLower = "query" Then
            ' When the stored query has no parameters, the value form is never shown.
            Dim queryParameters As IDictionary(Of String, String) = Get_Query_Parameters(grid.GetValue("Query") & "")
            Dim frm As New Frm_SMS_Get_Query_Parameter_Value()
            frm.Parameters = queryParameters
            ' A query without parameters runs at once, without asking for values.
            If queryParameters.Count = 0 OrElse frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                db.DO(grid.GetValue("Query") & "", DbRun.RunMode.Table, frm.SmS_Query_Parameters1.AsDbRunParameters)
                If db.Successful Then
                    For Each row As DataRow In db.TableResult.Rows
                        Dim msg As String = grid.GetValue("Message_Template") & ""
                        For Each column As DataColumn In db.TableResult.Columns
                            ' Example: template "Due <<Amount>>" with Amount = 250 becomes "Due
                            ' 250"; a null value becomes an empty string through & "".
                            msg = msg.Replace("<<" & column.ColumnName & ">>", row(column) & "")
                        Next
                        ' A separate instance keeps the outer db's TableResult intact while its
                        ' rows are being looped.
                        Dim queueDb As New DbRun.DbRun(HospitalConnectionString)
                        ' Tel_Field stores the name of the result column holding the phone number.
                        queueDb.DO("INSERT INTO [T_SMS_Ready_To_Send] ([Tel], [Message]) VALUES (@Tel, @Message)", DbRun.RunMode.Table, New DbRun.Parameter("Tel", row(grid.GetValue("Tel_Field") & "") & ""), New DbRun.Parameter("Message", msg))
                    Next
                End If
            End If
            Dim f As New Frm_SMS_Send()
            f.ShowDialog()
        End If
    End Sub

End Class
