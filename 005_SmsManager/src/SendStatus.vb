''' <summary>
''' Four numbered send states, 0 to 3, for a message.
''' </summary>
Friend Enum SendStatus
    عادی = 0
    ارسال_موفقیت_آمیز = 1
    ارسال_با_خطا = 2
    در_حال_ارسال = 3
End Enum
