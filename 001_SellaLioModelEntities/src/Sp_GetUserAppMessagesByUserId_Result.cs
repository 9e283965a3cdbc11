/*
 * Holds one app message with sender and receiver ids, usernames and full names, hospital name and
 * read flag, as plain properties.
 */
namespace SellaLio.Model.Entities
{
    using System;
    
    public class Sp_GetUserAppMessagesByUserId_Result
    {
        /// <summary>
        /// messageDate is a string; UserMessageId, isRead and both user ids are nullable.
        /// </summary>
        public string messageDate { get; set; }
        public int messageId { get; set; }
        public string messageText { get; set; }
        public Nullable<int> messageTypeId { get; set; }
        public Nullable<int> UserMessageId { get; set; }
        public Nullable<bool> isRead { get; set; }
        public Nullable<int> senderUserId { get; set; }
        public string senderUserName { get; set; }
        public string senderFullName { get; set; }
        public Nullable<int> recieverUserId { get; set; }
        public string receiverUserName { get; set; }
        public string receiverFullName { get; set; }
        public string hospitalName { get; set; }
    }
}
