''' <summary>
''' Provides a dialog for creating or editing one SMS template group row in T_SMS_Template_Group,
''' holding a name, a data query, a message template and the name of the phone-number column. When
''' an Id is passed, Load reads the row and runs its query so the column lists are filled before the
''' stored phone field is selected. RunQuery turns the query's result columns into the grid and
''' combo lists, and double-clicking a grid field inserts a placeholder into the template. Preview
''' fills placeholders from the query's first row, and OK validates and then inserts or updates.
''' </summary>
Friend Class Frm_SMS_Setting

    Sub New(ByVal Id As Integer?)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Nothing means a new template, which is saved by INSERT. A value selects the existing row
        ' to load and later UPDATE.
        _Id = Id
        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub Frm_SMS_Setting_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        If _Id.HasValue Then
            ' _Id is an Integer, so the concatenation yields a plain numeric literal.
            db.Do("SELECT * FROM [T_SMS_Template_Group] WHERE ([Id] = " & _Id.Value & ")", DbRun.RunMode.DataTable, Nothing)

            If db.Successful AndAlso db.TableResult.Rows.Count > 0 Then
                Dim Row = db.TableResult.Rows(0)

                txtName.Text = Row("Name") & ""
                txtQuery.Text = Row("Query") & ""
                ' Runs before the Tel_Field assignment so that cmbTelField already holds the
                ' query's column names when the stored field name is selected.
                RunQuery()
                txtMessageTemplate.Text = Row("Message_Template") & ""
                cmbTelField.Text = Row("Tel_Field")

                Row = Nothing
            End If
        End If

    End Sub

#Region " Private Members "


    ''' <summary>
    ''' One connection object serves every query here. Successful, TableResult and ErrorMessage
    ''' describe only the latest Do call, so each must be read right after its own call.
    ''' </summary>
    Private WithEvents db As New DbRun.DbRun(PublicModule.HospitalConnectionString)

#Region " Methods "


    Private Sub RunQuery()
        ' The parameter control is rebuilt from the current query text before the query runs, so
        ' edited queries get fresh parameter inputs.
        SmS_Query_Parameters1.Parameters = Get_Query_Parameters(txtQuery.Text)

        db.Do(txtQuery.Text, DbRun.RunMode.DataTable, SmS_Query_Parameters1.AsDbRunParameters)
        If db.Successful Then

            Dim Grid_Fields As New DataTable
            ' The grid and combo get separate tables because binding both to one DataTable would
            ' share a currency manager, and selecting a grid row would move the combo's selection.
            Dim Combo_Fields As New DataTable

            Grid_Fields.Columns.Add("Field", GetType(String))
            Combo_Fields.Columns.Add("Field", GetType(String))

            For Each Col As DataColumn In db.TableResult.Columns
                Grid_Fields.Rows.Add(Col.ColumnName)
                Combo_Fields.Rows.Add(Col.ColumnName)
            Next

            DataGridView1.DataSource = Grid_Fields

            cmbTelField.DisplayMember = "Field"
            cmbTelField.ValueMember = "Field"
            cmbTelField.DataSource = Combo_Fields

        Else
            DataGridView1.DataSource = Nothing
            cmbTelField.DataSource = Nothing
            BRIREVIA.UI.MessageBox.MMessageBox.Show(db.ErrorMessage, MessageBoxIcon.Error)
        End If

    End Sub

#End Region

#Region " Private Members "

    Dim _Id As Integer?

#End Region

#End Region

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        Me.DialogResult = Windows.Forms.DialogResult.Cancel

    End Sub

    Private Function TestData() As Boolean
        ' Every check runs without stopping early, so all empty fields get an error icon at once.
        ' Focus ends on the last failing field in the order phone field, name, query, template.
        Dim vaild As Boolean = True

        ErrorProvider1.Clear()

        ' The index stays at -1 until a column is picked, including when the query was never run
        ' and the combo has no items.
        If cmbTelField.SelectedIndex = -1 Then
            vaild = False
            ErrorProvider1.SetError(cmbTelField, "فیلد شماره تلفن را انتخاب کنید")
            cmbTelField.Focus()
        End If

        If txtName.Text.Trim = "" Then
            vaild = False
            ErrorProvider1.SetError(txtName, "عنوان قالب را وارد کنید")
            txtName.Focus()
        End If

        If txtQuery.Text.Trim = "" Then
            vaild = False
            ErrorProvider1.SetError(txtQuery, "پرس و جوی اطلاعات بیمار را وارد کنید")
            txtQuery.Focus()
        End If

        If txtMessageTemplate.Text.Trim = "" Then
            vaild = False
            ErrorProvider1.SetError(txtMessageTemplate, "قالب پیام را وارد کنید")
            txtMessageTemplate.Focus()
        End If

        Return vaild
    End Function

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        If TestData() Then

            'Insert
            If _Id.HasValue = False Then
                ' Tel_Field stores the displayed column name. Preview and placeholders also rely
                ' on column names.
                db.Do("INSERT INTO [T_SMS_Template_Group] ([Name], [Query], [Message_Template], [Tel_Field]) VALUES (@Name, @Query, @Message_Template, @Tel_Field)", , New DbRun.Parameter("Name", SqlDbType.NVarChar, txtName.Text), _
                            New DbRun.Parameter("Query", SqlDbType.NVarChar, txtQuery.Text), _
                            New DbRun.Parameter("Message_Template", SqlDbType.NVarChar, txtMessageTemplate.Text), _
                            New DbRun.Parameter("Tel_Field", SqlDbType.NVarChar, cmbTelField.Text))
                'Update
            Else
                db.Do("UPDATE [T_SMS_Template_Group] SET [Name] = @Name, [Query] = @Query, [Message_Template] = @Message_Template, [Tel_Field] = @Tel_Field WHERE ([Id] = @Id)", , New DbRun.Parameter("Id", SqlDbType.Int, _Id.Value), _
                                                New DbRun.Parameter("Name", SqlDbType.NVarChar, txtName.Text), _
                                                New DbRun.Parameter("Query", SqlDbType.NVarChar, txtQuery.Text), _
                                                New DbRun.Parameter("Message_Template", SqlDbType.NVarChar, txtMessageTemplate.Text), _
                                                New DbRun.Parameter("Tel_Field", SqlDbType.NVarChar, cmbTelField.Text))
            End If

            ' Setting DialogResult closes the dialog shown with ShowDialog; a failed save keeps it
            ' open.
            If db.Successful Then Me.DialogResult = Windows.Forms.DialogResult.OK
        End If
    End Sub

    Private Sub Frm_SMS_Setting_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress

        ' Enter acts like Tab, moving to the next control. Setting Handled stops the key from
        ' reaching the focused control.
        If e.KeyChar = Chr(System.Windows.Forms.Keys.Enter) Then
            e.Handled = True
            SendKeys.Send("{TAB}")
            Exit Sub
        End If

        If e.KeyChar = Chr(System.Windows.Forms.Keys.Escape) Then
            Me.Close()
            Exit Sub
        End If

    End Sub

    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        ' Replaces any selected text, or inserts at the caret, with a placeholder such as <<Tel>>
        ' for the clicked field. Preview later substitutes the matching column value.
        Me.txtMessageTemplate.SelectedText = "<<" & Me.DataGridView1.CurrentCell.Value & ">>"
        Me.txtMessageTemplate.Focus()
    End Sub

    Private Sub btnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.Click
        If SmS_Query_Parameters1.TestData Then

            db.Do(txtQuery.Text, DbRun.RunMode.DataTable, SmS_Query_Parameters1.AsDbRunParameters)
            If db.Successful Then
                If db.TableResult.Rows.Count > 0 Then
                    Dim Template = txtMessageTemplate.Text
                    For Each Column As DataColumn In db.TableResult.Columns
                        ' For example, "Hi <<Name>>" with Name = "X" in the first row becomes "Hi
                        ' X". A DBNull value becomes an empty string through & "". Placeholders
                        ' with no matching column stay unchanged because Replace matches exact
                        ' text.
                        Template = Template.Replace("<<" & Column.ColumnName & ">>", db.TableResult.Rows(0)(Column) & "")
                    Next

                    Dim f As New Frm_SMS_Message_Preview(Template)
                    f.ShowDialog()

                Else
                    ' An empty result has no row to fill the template, so focus returns to the
                    ' parameter inputs.
                    BRIREVIA.UI.MessageBox.MMessageBox.Show("اطلاعات یافت نشد", MessageBoxIcon.Exclamation)
                    SmS_Query_Parameters1.Focus()
                End If
            End If
        End If
    End Sub

    Private Sub btnRunQuery_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRunQuery.Click
        RunQuery()
    End Sub

    Private Sub db_Error(ByVal sender As Object, ByVal e As System.EventArgs) Handles db.Error
        ' Shows any error the db object raises.
        BRIREVIA.UI.MessageBox.MMessageBox.Show(db.ErrorMessage, MessageBoxIcon.Error)
    End Sub

End Class
