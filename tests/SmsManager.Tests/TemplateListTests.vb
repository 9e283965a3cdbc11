Imports Janus.Windows.GridEX
Imports SmsManager

''' <summary>
''' Tests of the template list Frm_SMS_Template_Group: loading, adding, editing and deleting
''' templates, and queueing messages from a template's query.
''' </summary>
Public Class TemplateListTests
    Inherits UiTest

    Private Const Query As String = "SELECT CONCAT(@Prefix, '1') AS Mobile, 'Sara' AS Name UNION ALL SELECT CONCAT(@Prefix, '2'), 'Ali'"
    Private ReadOnly _name As String = "Template " & Guid.NewGuid().ToString("N")
    ''' <summary>
    ''' Ends with the unique name, so every message built from it can be found again with LIKE and a
    ''' leading %.
    ''' </summary>
    Private ReadOnly _template As String = "Dear <<Name>>, " & _name

    ''' <summary>
    ''' Inserts the template with Tel_Field Mobile and returns its Id, looked up by the unique name.
    ''' </summary>
    Private Function AddTemplate(Optional ByVal q As String = Query) As Integer
        Exec("INSERT INTO [T_SMS_Template_Group] ([Name], [Query], [Message_Template], [Tel_Field]) VALUES (@n, @q, @t, 'Mobile')", "n", _name, "q", q, "t", _template)
        Return CInt(Scalar("SELECT [Id] FROM [T_SMS_Template_Group] WHERE [Name] = @n", "n", _name))
    End Function

    ''' <summary>The list, shown, with the row of this test's template current.</summary>
    Private Function ShowList(ByRef grid As GridEX) As Frm_SMS_Template_Group
        Dim frm As New Frm_SMS_Template_Group
        frm.Show()
        grid = Find(Of GridEX)(frm, "grid")
        Dim row = grid.Rows.Cast(Of DataGridViewRow).FirstOrDefault(Function(r) r.Cells("Name").Value = _name)
        ' When the name is absent, as in the New test, the current row is left where the grid put
        ' it.
        If row IsNot Nothing Then grid.CurrentCell = row.Cells("Name")
        Return frm
    End Function

    <Fact>
    Public Sub List_LoadsTheTemplates()
        Dim id = AddTemplate()
        Dim grid As GridEX = Nothing
        Using frm = ShowList(grid)
            ' GetValue reads the current row, which ShowList set to this test's template.
            Assert.Equal(id, CInt(grid.GetValue("Id")))
            Assert.Equal(Query, grid.GetValue("Query"))
            Assert.Equal("Mobile", grid.GetValue("Tel_Field"))
        End Using
    End Sub

    <Fact>
    Public Sub New_SavesTheEditorsTemplateAndReloads()
        Dim grid As GridEX = Nothing
        Using frm = ShowList(grid)
            ' The editor is filled in and confirmed from inside its own modal loop. Run Query
            ' comes first, as in the editor tests, to load the field list before Mobile is picked.
            OnDialog(Of Frm_SMS_Setting)(Sub(f)
                                             f.txtName.Text = _name
                                             f.txtQuery.Text = Query
                                             f.btnRunQuery.PerformClick()
                                             f.txtMessageTemplate.Text = _template
                                             f.cmbTelField.Text = "Mobile"
                                             f.btnOK.PerformClick()
                                         End Sub)
            frm.btnNew.PerformClick()
            Assert.Equal("Mobile", Scalar("SELECT [Tel_Field] FROM [T_SMS_Template_Group] WHERE [Name] = @n AND [Message_Template] = @t", "n", _name, "t", _template))
            ' The list must reload once the editor closes with OK, so the new row shows without
            ' reopening the form.
            Assert.Contains(grid.Rows.Cast(Of DataGridViewRow), Function(r) r.Cells("Name").Value = _name)
        End Using
    End Sub

    <Fact>
    Public Sub Edit_LoadsTheTemplateAndSavesTheChange()
        Dim id = AddTemplate()
        Dim grid As GridEX = Nothing
        Using frm = ShowList(grid)
            Dim loaded As String = Nothing
            OnDialog(Of Frm_SMS_Setting)(Sub(f)
                                             ' Joined with | so that one assertion checks the
                                             ' name, template and tel field loaded into the
                                             ' editor.
                                             loaded = f.txtName.Text & "|" & f.txtMessageTemplate.Text & "|" & f.cmbTelField.Text
                                             f.txtMessageTemplate.Text = "Hello <<Name>>"
                                             f.btnOK.PerformClick()
                                         End Sub)
            frm.btnEdit.PerformClick()
            Assert.Equal(_name & "|" & _template & "|Mobile", loaded)
            Assert.Equal("Hello <<Name>>", Scalar("SELECT [Message_Template] FROM [T_SMS_Template_Group] WHERE [Id] = @id", "id", id))
            ' The grid must show the edited template after the dialog closes.
            Assert.Contains(grid.Rows.Cast(Of DataGridViewRow), Function(r) r.Cells("Message_Template").Value = "Hello <<Name>>")
        End Using
    End Sub

    <Theory>
    <InlineData(DialogResult.Yes)>
    <InlineData(DialogResult.No)>
    Public Sub Delete_AsksAndRemovesTheRowOnYes(ByVal answer As DialogResult)
        Dim id = AddTemplate()
        Dim grid As GridEX = Nothing
        Using frm = ShowList(grid)
            ' The Delete button asks once. Yes deletes the database row and removes it from the
            ' grid; No leaves both in place.
            OnMessageBoxes(1, answer)
            frm.btnDelete.PerformClick()
            Dim kept = answer = DialogResult.No
            Assert.Equal(If(kept, 1, 0), CInt(Scalar("SELECT COUNT(*) FROM [T_SMS_Template_Group] WHERE [Id] = @id", "id", id)))
            Assert.Equal(kept, grid.Rows.Cast(Of DataGridViewRow).Any(Function(r) r.Cells("Name").Value = _name))
        End Using
    End Sub

    <Fact>
    Public Sub QueryButton_QueuesAMessagePerRowThenOpensTheSendScreen()
        AddTemplate()
        Dim prefix = NewTel()
        Dim grid As GridEX = Nothing
        Using frm = ShowList(grid)
            Dim queued As Integer
            ' Clicking the Query cell opens the parameter dialog because the query contains
            ' @Prefix, and its single box gets the prefix.
            OnDialog(Of Frm_SMS_Get_Query_Parameter_Value)(
                Sub(f)
                    f.SmS_Query_Parameters1.pnlParameters.Controls.OfType(Of TextBox).Single().Text = prefix
                    ' Registered inside the parameter dialog's answer and before OK, so it catches
                    ' the send screen that opens after OK rather than an earlier form.
                    OnDialog(Of Frm_SMS_Send)(Sub(s)
                                                  queued = Find(Of GridEX)(s, "grid").Rows.Cast(Of DataGridViewRow).Count(Function(r) r.Cells("Tel").Value.ToString().StartsWith(prefix))
                                                  s.Close()
                                              End Sub)
                    f.btnOK.PerformClick()
                End Sub)
            ' A content click on the Query column of the current row starts the whole chain:
            ' parameter dialog, queueing, then send screen.
            Raise(grid, "OnCellContentClick", New DataGridViewCellEventArgs(grid.Columns("Query").Index, grid.CurrentCell.RowIndex))
            Assert.Equal(2, queued)
            ' Each row's Name fills <<Name>>, giving one message per row.
            Assert.Equal("Dear Sara, " & _name, Scalar("SELECT [Message] FROM [T_SMS_Ready_To_Send] WHERE [Tel] = @t", "t", prefix & "1"))
            Assert.Equal("Dear Ali, " & _name, Scalar("SELECT [Message] FROM [T_SMS_Ready_To_Send] WHERE [Tel] = @t", "t", prefix & "2"))
        End Using
    End Sub

    <Fact>
    Public Sub QueryButton_WithoutParameters_QueuesAtOnce()
        Dim tel = NewTel()
        ' The number is written into the SQL and the query has no parameters, so no parameter
        ' dialog is expected before the send screen.
        AddTemplate("SELECT '" & tel & "' AS Mobile, 'Sara' AS Name")
        Dim grid As GridEX = Nothing
        Using frm = ShowList(grid)
            OnDialog(Of Frm_SMS_Send)(Sub(s) s.Close())
            Raise(grid, "OnCellContentClick", New DataGridViewCellEventArgs(grid.Columns("Query").Index, grid.CurrentCell.RowIndex))
            Assert.Equal("Dear Sara, " & _name, Scalar("SELECT [Message] FROM [T_SMS_Ready_To_Send] WHERE [Tel] = @t", "t", tel))
        End Using
    End Sub

    <Fact>
    Public Sub ParameterDialog_RefusesABlankValue_CancelQueuesNothing()
        AddTemplate()
        Dim grid As GridEX = Nothing
        Using frm = ShowList(grid)
            Dim refused As Boolean, sendShown As Boolean
            OnDialog(Of Frm_SMS_Get_Query_Parameter_Value)(
                Sub(f)
                    f.btnOK.PerformClick()
                    ' With the box left blank, OK must leave the dialog open with no result.
                    refused = f.Visible AndAlso f.DialogResult = DialogResult.None
                    OnDialog(Of Frm_SMS_Send)(Sub(s)
                                                  sendShown = True
                                                  s.Close()
                                              End Sub)
                    ' The send screen is still expected after Cancel, but nothing from this
                    ' template may be queued.
                    f.btnCancel.PerformClick()
                End Sub)
            Raise(grid, "OnCellContentClick", New DataGridViewCellEventArgs(grid.Columns("Query").Index, grid.CurrentCell.RowIndex))
            Assert.True(refused)
            Assert.True(sendShown)
            Assert.Equal(0, CInt(Scalar("SELECT COUNT(*) FROM [T_SMS_Ready_To_Send] WHERE [Message] LIKE @m", "m", "%" & _name)))
        End Using
    End Sub

End Class
