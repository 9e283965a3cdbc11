Imports SmsManager

''' <summary>
''' Tests of the template editor Frm_SMS_Setting, opened with Nothing instead of a template to edit.
''' </summary>
Public Class TemplateEditorTests
    Inherits UiTest

    Private Const Query As String = "SELECT @Mobile AS Mobile, 'Sara' AS Name"

    Private Shared Function EditorWithQuery() As Frm_SMS_Setting
        Dim frm As New Frm_SMS_Setting(Nothing)
        frm.Show()
        frm.txtQuery.Text = Query
        frm.btnRunQuery.PerformClick()
        Return frm
    End Function

    <Fact>
    Public Sub RunQuery_ListsTheColumnsAndParameters()
        Using frm = EditorWithQuery()
            Assert.Equal({"Mobile", "Name"}, frm.DataGridView1.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(0).Value.ToString()))
            Assert.Equal(2, frm.cmbTelField.Items.Count)
            ' The parameter box carries its parameter name in Tag.
            Assert.Equal("Mobile", frm.SmS_Query_Parameters1.pnlParameters.Controls.OfType(Of TextBox).Single().Tag)
        End Using
    End Sub

    <Fact>
    Public Sub RunQuery_WithAFailingQuery_TellsTheErrorAndClearsTheLists()
        Using frm = EditorWithQuery()
            frm.txtQuery.Text = "SELECT * FROM [No_Such_Table]"
            ' DbRun's own message, then the form's error handler, then Run Query's own.
            OnMessageBoxes(3, DialogResult.OK)
            frm.btnRunQuery.PerformClick()
            ' After a failed run, the field grid has no data source and the tel-field list is
            ' empty, so no columns remain from the earlier successful run.
            Assert.Null(frm.DataGridView1.DataSource)
            Assert.Equal(0, frm.cmbTelField.Items.Count)
        End Using
    End Sub

    <Fact>
    Public Sub DoubleClickOnAField_InsertsItsPlaceholder()
        Using frm = EditorWithQuery()
            frm.txtMessageTemplate.Text = "Dear "
            frm.txtMessageTemplate.SelectionStart = 5
            frm.DataGridView1.CurrentCell = frm.DataGridView1.Rows(1).Cells(0)
            ' Row 1 is the Name column. Its placeholder <<Name>> goes in at the caret, after the 5
            ' characters of "Dear ".
            Raise(frm.DataGridView1, "OnCellDoubleClick", New DataGridViewCellEventArgs(0, 1))
            Assert.Equal("Dear <<Name>>", frm.txtMessageTemplate.Text)
        End Using
    End Sub

    <Fact>
    Public Sub Preview_FillsTheTemplateFromTheFirstRow()
        Using frm = EditorWithQuery()
            frm.txtMessageTemplate.Text = "Dear <<Name>>, <<Mobile>>"
            ' The only parameter box is Mobile, and its value fills <<Mobile>>. <<Name>> comes
            ' from the query's first row, Sara.
            frm.SmS_Query_Parameters1.pnlParameters.Controls.OfType(Of TextBox).Single().Text = "09120000000"
            Dim shown As String = Nothing
            ' Registered before the click because the preview opens modally and blocks until it is
            ' closed.
            OnDialog(Of Frm_SMS_Message_Preview)(Sub(f)
                                                   shown = f.lblMessage.Text
                                                   f.Close()
                                               End Sub)
            frm.btnPreview.PerformClick()
            Assert.Equal("Dear Sara, 09120000000", shown)
        End Using
    End Sub

    <Fact>
    Public Sub Preview_ShowsTheSenderNumberAndMessage()
        Using frm As New Frm_SMS_Message_Preview("Hello")
            ' The sender line is "From: +98" followed by the stored sender number.
            Assert.Equal("From: +98" & Scalar("SELECT [SenderNumber] FROM [T_SMS_WebService_Setting]"), frm.lblSenderNumber.Text)
            Assert.Equal("Hello", frm.lblMessage.Text)
        End Using
    End Sub

    <Theory>
    <InlineData("", "text")>
    <InlineData("name", "")>
    <InlineData(" ", " ")>
    Public Sub OK_RefusesAnEmptyNameOrTemplate(ByVal name As String, ByVal template As String)
        Using frm = EditorWithQuery()
            frm.txtName.Text = name
            frm.txtMessageTemplate.Text = template
            frm.cmbTelField.SelectedIndex = 0
            frm.btnOK.PerformClick()
            Assert.Equal(DialogResult.None, frm.DialogResult)
            Assert.Equal(name.Trim = "", frm.ErrorProvider1.GetError(frm.txtName) <> "")
            Assert.Equal(template.Trim = "", frm.ErrorProvider1.GetError(frm.txtMessageTemplate) <> "")
            Assert.Equal(0, CInt(Scalar("SELECT COUNT(*) FROM [T_SMS_Template_Group] WHERE [Name] = @n", "n", name)))
        End Using
    End Sub

    <Fact>
    Public Sub OK_WhenTheSaveFails_KeepsTheDialogOpen()
        Using frm = EditorWithQuery()
            ' A 300-character name makes the save fail, and the dialog must then keep DialogResult
            ' None.
            frm.txtName.Text = New String("n"c, 300)
            frm.txtMessageTemplate.Text = "text"
            frm.cmbTelField.SelectedIndex = 0
            ' DbRun's own message, then the form's error handler.
            OnMessageBoxes(2, DialogResult.OK)
            frm.btnOK.PerformClick()
            Assert.Equal(DialogResult.None, frm.DialogResult)
        End Using
    End Sub

End Class
