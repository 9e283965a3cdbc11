''' <summary>
''' Modal dialog that collects values for a query's parameters. Parameters hands the dictionary to
''' the embedded SmS_Query_Parameters1 control. OK closes with OK only when that control's TestData
''' returns True; otherwise the dialog stays open with no result. Cancel closes with Cancel.
''' </summary>
Friend Class Frm_SMS_Get_Query_Parameter_Value

    ''' <summary>
    ''' One box per parameter; the typed values are written back into this dictionary.
    ''' </summary>
    Public WriteOnly Property Parameters() As IDictionary(Of String, String)
        Set(ByVal value As IDictionary(Of String, String))
            SmS_Query_Parameters1.Parameters = value
        End Set
    End Property

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        If SmS_Query_Parameters1.TestData Then
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

End Class
