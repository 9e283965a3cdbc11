Imports System.Globalization
Imports SmsManager

''' <summary>
''' Tests of PublicModule's sending and parameter parsing, run against the configured database.
''' </summary>
Public Class PublicModuleTests
    Inherits UiTest

    <Fact>
    Public Sub SendSMS_Immediately_SendsAndArchives()
        Dim tel = NewTel()
        ' An immediate send (the default) must reach the archive with the settings row's sender
        ' number, user 1 and a record id above zero.
        Dim result = PublicModule.SendSMS(tel, "جواب آزمایش شما آماده است")

        Assert.False(result.HasError, result.Message)
        Dim row = Table("SELECT * FROM [T_SMS_Sent_Archive] WHERE [To] = @To", "To", tel).Rows.Cast(Of DataRow).Single()
        Assert.Equal("جواب آزمایش شما آماده است", row("Message"))
        Assert.Equal(Scalar("SELECT [SenderNumber] FROM [T_SMS_WebService_Setting]"), row("From"))
        Assert.Equal(1, CInt(row("C_User")))
        Assert.True(CLng(row("RecId")) > 0)
        Dim pc As New PersianCalendar
        ' The date is stored as Persian-calendar year/month/day, zero-padded to 4, 2 and 2 digits,
        ' and the time as two digits, a colon and two digits.
        Assert.Equal(pc.GetYear(Now).ToString("0000") & "/" & pc.GetMonth(Now).ToString("00") & "/" & pc.GetDayOfMonth(Now).ToString("00"), Trim(row("Date")))
        Assert.Matches("^\d\d:\d\d$", Trim(row("Time")))
    End Sub

    <Fact>
    Public Sub SendSMS_NotImmediately_Queues()
        Dim tel = NewTel()
        ' Passing False queues the message in T_SMS_Ready_To_Send instead, and nothing is archived
        ' for the number.
        Dim result = PublicModule.SendSMS(tel, "queued", False)

        Assert.False(result.HasError, result.Message)
        Assert.Equal("queued", Scalar("SELECT [Message] FROM [T_SMS_Ready_To_Send] WHERE [Tel] = @Tel", "Tel", tel))
        Assert.Equal(0, CInt(Scalar("SELECT COUNT(*) FROM [T_SMS_Sent_Archive] WHERE [To] = @To", "To", tel)))
    End Sub

    ''' <summary>
    ''' Each case fixes a rule of Get_Query_Parameters. Names keep the order in which they first
    ''' appear. A repeat that differs only in case keeps its first spelling ("id", not "ID"). A name
    ''' starting with a digit or an underscore, or a bare @, is not a parameter.
    ''' </summary>
    <Theory>
    <InlineData("SELECT * FROM P WHERE Id = @Id AND Name LIKE @name_2", "Id,name_2")>
    <InlineData("SELECT * FROM P WHERE Id = @id OR Parent = @ID", "id")>
    <InlineData("SELECT @1, @__, @ AS x", "")>
    Public Sub Get_Query_Parameters_NamesEachParameterOnce(ByVal query As String, ByVal expected As String)
        Assert.Equal(expected, String.Join(",", PublicModule.Get_Query_Parameters(query).Keys))
    End Sub

End Class
