namespace SellaLio.Model.Entities
{
    /// <summary>
    /// Account of the SMS web service; the password is stored encrypted.
    /// </summary>
    public class T_SMS_WebService_Setting
    {
        public int Id { get; set; }
        public string Username { get; set; }
        public string Password { get; set; }
        public string SenderNumber { get; set; }
    }
}
