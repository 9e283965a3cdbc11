' Sends or queues SMS messages, and extracts named parameters from SQL text. SendSMS either sends
' at once, using gateway credentials from the first row of the settings table and logging the send
' in an archive table, or only stores the number and text in a queue table. Both paths use
' HospitalConnectionString, so it must be set before any call. The archive row records User_Code
' as the sending user.
Imports BRIREVIA.Library.SMS

Public Module PublicModule

    Public HospitalConnectionString As String
    Public User_Code As Integer

    ''' <summary>
    ''' Failure is reported only through result.Message. Any exception, whether from the database or
    ''' the send, is caught and replaced by a fixed message.
    ''' </summary>
    Public Function SendSMS(ByVal Tel As String, ByVal Message As String, Optional ByVal sendImmediate As Boolean = True) As ErrorMessage
        Dim result As New ErrorMessage
        Try
            Dim DR As New DbRun.DbRun(HospitalConnectionString)
            ' With sendImmediate False, the message is only inserted into T_SMS_Ready_To_Send with
            ' its number and text.
            If sendImmediate Then
                Dim SendDate, Username, Password, SenderNumber As String
                Dim SMSMessage As BRIREVIA.Library.SMS.Message
                Dim MySendDateTime As Date
                DR.DO("SELECT * FROM [T_SMS_WebService_Setting]", DbRun.RunMode.ExecuteReader)
                ' With no settings row, the message is neither sent nor archived, and
                ' result.Message is left unset.
                If DR.Successful AndAlso DR.TableResult.Rows.Count > 0 Then
                    Dim PersianCalendar As New System.Globalization.PersianCalendar

                    Username = DR.TableResult.Rows(0)("Username") & ""
                    Password = BRIREVIA.General.Core.Cryptography.Decrypt(DR.TableResult.Rows(0)("Password") & "")
                    SenderNumber = DR.TableResult.Rows(0)("SenderNumber") & ""
                    SMSMessage = New BRIREVIA.Library.SMS.Message(Username, Password, SenderNumber)
                    ' Date and time come from the database server clock, not the local machine.
                    DR.DO("SELECT GETDATE()", DbRun.RunMode.ExecuteScalar)
                    ' Example: a server time of 9:05 gives Time "09:05". Date is the
                    ' Persian-calendar year, month and day, zero-padded as yyyy/mm/dd.
                    MySendDateTime = CDate(DR.ScalarResult)
                    'hh:mm
                    Dim SendTime As String = MySendDateTime.Hour.ToString("00") & ":" & MySendDateTime.Minute.ToString("00")
                    'yyyy/mm/dd
                    SendDate = PersianCalendar.GetYear(MySendDateTime).ToString("0000") & "/" & _
                                 PersianCalendar.GetMonth(MySendDateTime).ToString("00") & "/" & _
                                 PersianCalendar.GetDayOfMonth(MySendDateTime).ToString("00")

                    ' The RecId returned by this send is stored in the archive row.
                    Dim SendResult As BRIREVIA.Library.SMS.SendResult = SMSMessage.Send(Message, _
                                                                                      New BRIREVIA.Library.SMS.Recipient(Tel))

                    'ذخیره پیام در بایگانی پیام در صورت ارسال موفقیت امیز
                    DR.DO("INSERT INTO [T_SMS_Sent_Archive] ([C_User], [Date], [Time], [From], [To], [Message], [RecId]) VALUES " & _
                                            "(@C_User, @Date, @Time, @From, @To, @Message, @RecId)", DbRun.RunMode.ExecuteNonQuery, _
                              New DbRun.Parameter("C_User", SqlDbType.Int, User_Code), _
                              New DbRun.Parameter("Date", SqlDbType.Char, SendDate), _
                              New DbRun.Parameter("Time", SqlDbType.Char, SendTime), _
                              New DbRun.Parameter("From", SqlDbType.NVarChar, SenderNumber), _
                              New DbRun.Parameter("To", SqlDbType.NVarChar, Tel), _
                              New DbRun.Parameter("Message", SqlDbType.NVarChar, Message), _
                              New DbRun.Parameter("RecId", SqlDbType.NVarChar, SendResult.RecId))
                    If Not DR.Successful Then result.Message = DR.ErrorMessage
                End If
            Else
                'سیو کردن پیام در جدول
                DR.DO("INSERT INTO [T_SMS_Ready_To_Send] ([Tel], [Message]) VALUES " & _
                                   "(@Tel, @Message)", DbRun.RunMode.ExecuteNonQuery, _
                     New DbRun.Parameter("Tel", Tel), _
                     New DbRun.Parameter("Message", Message))
                If Not DR.Successful Then result.Message = DR.ErrorMessage
            End If
        Catch
            result.Message = "برقراری ارتباط با سامانه پیام کوتاه مقدور نمی باشد"
        End Try
        Return result
    End Function

    Friend Function Get_Query_Parameters(ByVal Query As String) As IDictionary(Of String, String)
        Dim result As New Dictionary(Of String, String)
        Dim atIndex As Integer = 0
        Dim nameEnd As Integer
        Do
            atIndex = Query.IndexOf("@", atIndex)
            If atIndex = -1 Then Exit Do
            nameEnd = atIndex
            If atIndex + 1 < Query.Length AndAlso Not "0123456789".Contains(Query.Substring(atIndex + 1, 1)) Then
                For i As Integer = atIndex + 1 To Query.Length - 1
                    If "ABCDEFGHIJKLMNOPQRSTUVWXYZ_0123456789".Contains(Query.Substring(i, 1).ToUpper) Then
                        nameEnd = i
                    Else
                        Exit For
                    End If
                Next
                If nameEnd > atIndex Then
                    Dim param As String = Query.Substring(atIndex + 1, nameEnd - atIndex)
                    If param.Length > 0 AndAlso param.Replace("_", String.Empty) <> String.Empty Then
                        Dim blnFind As Boolean = False
                        For Each kvp As KeyValuePair(Of String, String) In result
                            If kvp.Key.ToLower = param.ToLower Then blnFind = True
                        Next
                        If Not blnFind Then
                            result.Add(param, String.Empty)
                        End If
                    End If
                End If
            End If
            ' If no name followed, nameEnd still equals atIndex, so the scan moves on one character.
            atIndex = nameEnd + 1
        Loop
        Return result
    End Function

End Module
