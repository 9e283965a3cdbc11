namespace SellaLio.Model.Entities
{
    /// <summary>
    /// Archived outgoing text message, with the sender, the Persian send date and time and the
    /// provider's message id.
    /// </summary>
    public class T_SMS_Sent_Archive
    {
        public int Id { get; set; }
        public int C_User { get; set; }
        public string Date { get; set; }
        public string Time { get; set; }
        public string From { get; set; }
        public string To { get; set; }
        public string Message { get; set; }
        public string RecId { get; set; }
    }
}
