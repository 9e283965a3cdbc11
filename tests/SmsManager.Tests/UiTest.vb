Imports System.Data.SqlClient
Imports System.Reflection
Imports SmsManager

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Base of the tests: the settings the program's start sets (SmsManager's connection string, user 1),
''' the SMS settings row, rows of their own, and answers to the modal dialogs the screens open.
''' </summary>
Public MustInherit Class UiTest
    Implements IDisposable

    Protected Const Sender As String = "30001234"
    Private Shared ReadOnly Rnd As New Random
    Private _failure As Exception
    Private ReadOnly _watchdog As Threading.Timer
    Private ReadOnly _answers As New List(Of Timer)

    Protected Sub New()
        ' As the program's start does: no WinForms synchronization context, which the SMS client's
        ' web requests would wait on under Mono.
        WindowsFormsSynchronizationContext.AutoInstall = False
        PublicModule.HospitalConnectionString = Configuration.ConfigurationManager.ConnectionStrings("SmsManager").ConnectionString
        PublicModule.User_Code = 1
        If Scalar("SELECT COUNT(*) FROM [T_SMS_WebService_Setting]") = 0 Then
            Exec("INSERT INTO [T_SMS_WebService_Setting] ([Username], [Password], [SenderNumber]) VALUES (@u, @p, @s)",
                 "u", "hospital", "p", BRIREVIA.General.Core.Cryptography.Encrypt("hospital-pass"), "s", Sender)
        End If
        ' Dialogs nobody answers are closed, so that a failing test ends.
        _watchdog = New Threading.Timer(Sub() CloseAll(), Nothing, 60000, 20000)
    End Sub

    Private Sub CloseAll()
        _failure = New TimeoutException("a dialog was left open")
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray()
            f.BeginInvoke(New MethodInvoker(AddressOf f.Close))
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        _watchdog.Dispose()
        _answers.ForEach(Sub(t) t.Dispose())
        If _failure IsNot Nothing Then Throw _failure
    End Sub

    ''' <summary>A phone number no other test uses.</summary>
    Protected Shared Function NewTel() As String
        SyncLock Rnd
            Return "0935" & Rnd.Next(1000000, 9999999)
        End SyncLock
    End Function

    Protected Shared Function Table(ByVal sql As String, ByVal ParamArray nameValues() As Object) As DataTable
        Using con As New SqlConnection(PublicModule.HospitalConnectionString), cmd As New SqlCommand(sql, con)
            For i As Integer = 0 To nameValues.Length - 1 Step 2
                cmd.Parameters.AddWithValue(nameValues(i), nameValues(i + 1))
            Next
            con.Open()
            Dim result As New DataTable
            result.Load(cmd.ExecuteReader())
            Return result
        End Using
    End Function

    Protected Shared Function Scalar(ByVal sql As String, ByVal ParamArray nameValues() As Object) As Object
        Dim t = Table(sql, nameValues)
        Return If(t.Rows.Count = 0, Nothing, t.Rows(0)(0))
    End Function

    Protected Shared Sub Exec(ByVal sql As String, ByVal ParamArray nameValues() As Object)
        Table(sql, nameValues)
    End Sub

    ''' <summary>
    ''' Answers the next modal form of type T that opens after this call, from inside its own
    ''' message loop. A failure there closes the form and fails the test.
    ''' </summary>
    Protected Sub OnDialog(Of T As Form)(ByVal answer As Action(Of T))
        Dim before = Application.OpenForms.Cast(Of Form).ToList()
        Dim timer As New Timer With {.Interval = 50}
        _answers.Add(timer)
        AddHandler timer.Tick,
            Sub()
                Dim f = Application.OpenForms.OfType(Of T).FirstOrDefault(Function(x) x.Modal AndAlso x.Visible AndAlso Not before.Contains(x))
                If f Is Nothing Then Return
                timer.Dispose()
                Try
                    answer(f)
                Catch ex As Exception
                    _failure = ex
                    f.Close()
                End Try
            End Sub
        timer.Start()
    End Sub

    ''' <summary>Answers the next count message boxes, one after the other.</summary>
    Protected Sub OnMessageBoxes(ByVal count As Integer, ByVal answer As DialogResult)
        If count > 0 Then OnDialog(Of Form)(Sub(f)
                                                OnMessageBoxes(count - 1, answer)
                                                f.DialogResult = answer
                                            End Sub)
    End Sub

    ''' <summary>Raises a control's event through its protected On... method, as a click would.</summary>
    Protected Shared Sub Raise(ByVal target As Object, ByVal onMethod As String, ByVal e As EventArgs)
        target.GetType().GetMethod(onMethod, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(target, {e})
    End Sub

    Protected Shared Function Find(Of T As Control)(ByVal parent As Control, ByVal name As String) As T
        Return CType(parent.Controls.Find(name, True)(0), T)
    End Function

End Class
