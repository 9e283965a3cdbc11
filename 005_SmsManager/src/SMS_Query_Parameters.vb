''' <summary>
''' Shows one label and text box per entry of a name-to-value dictionary and reads the edited values
''' back. The Parameters setter rebuilds the panel, starting at y 10 and spacing rows by text-box
''' height plus 3, and stores each key in its box's Tag. It shows Label1 only when there are no
''' entries. The getter writes every box's text back into that same dictionary by its Tag.
''' AsDbRunParameters builds on the getter, sizing its array from the dictionary count, and TestData
''' marks each blank box with its Tag. The setter must run first, since _parameters starts as
''' Nothing.
''' </summary>
Friend Class SMS_Query_Parameters

    Private _parameters As IDictionary(Of String, String)
    Public Function TestData() As Boolean
        Dim ok As Boolean = True
        ErrorProvider1.Clear()
        For Each ctrl As Control In pnlParameters.Controls
            If TypeOf ctrl Is TextBox AndAlso ctrl.Text.Trim = "" Then
                ok = False
                ErrorProvider1.SetIconPadding(ctrl, -8)
                ErrorProvider1.SetError(ctrl, ctrl.Tag & "?")
            End If
        Next
        Return ok
    End Function
    Public Property Parameters() As IDictionary(Of String, String)
        Get
            For Each ctrl As Control In pnlParameters.Controls
                If TypeOf ctrl Is TextBox Then
                    _parameters(CStr(ctrl.Tag)) = ctrl.Text
                End If
            Next
            Return _parameters
        End Get
        Set(ByVal value As IDictionary(Of String, String))
            _parameters = value
            pnlParameters.Controls.Clear()
            Label1.Show()
            If _parameters IsNot Nothing AndAlso _parameters.Count > 0 Then
                Label1.Hide()
                Dim y As Integer = 10
                Dim i As Integer = 0
                For Each kvp As KeyValuePair(Of String, String) In _parameters
                    Dim lbl As New Label
                    lbl.Location = New Point(20, y)
                    lbl.RightToLeft = Windows.Forms.RightToLeft.No
                    lbl.Size = New Size(140, 22)
                    lbl.TabIndex = i
                    lbl.Text = kvp.Key
                    lbl.TextAlign = ContentAlignment.MiddleRight
                    pnlParameters.Controls.Add(lbl)
                    Dim tb As New TextBox
                    tb.Location = New Point(160, y)
                    tb.RightToLeft = Windows.Forms.RightToLeft.No
                    tb.Size = New Size(150, 22)
                    tb.Tag = kvp.Key
                    tb.Text = kvp.Value
                    tb.TabIndex = i + 1
                    pnlParameters.Controls.Add(tb)
                    y += (tb.Height + 3)
                    i += 2
                Next
            End If
        End Set
    End Property

    Public ReadOnly Property AsDbRunParameters() As DbRun.Parameter()
        Get
            Dim result(_parameters.Count - 1) As DbRun.Parameter
            Dim i As Integer = 0
            For Each kvp As KeyValuePair(Of String, String) In Parameters
                result(i) = New DbRun.Parameter(kvp.Key, kvp.Value)
                i += 1
            Next
            Return result
        End Get
    End Property
End Class
