Imports DbRun

Friend Class Frm_SMS_Message_Preview

    Sub New(ByVal Message As String)

        ' This call is required by the designer.
        InitializeComponent()

        Dim DB As New DbRun.DbRun(HospitalConnectionString)

        DB.DO("SELECT [SenderNumber] FROM [T_SMS_WebService_Setting]", RunMode.ExecuteScalar, Nothing)

        ' Appends to the designer's "From: +98" text, so the stored number follows that prefix.
        lblSenderNumber.Text &= DB.ScalarResult & ""

        ' Add any initialization after the InitializeComponent() call.
        lblMessage.Text = Message
    End Sub

End Class
