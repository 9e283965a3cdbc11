/*
 * Holds one user message with type, image and post link, a seen flag, and sender and receiver ids,
 * usernames and full names.
 */
namespace SellaLio.Model.Entities
{
    using System;
    
    public class Sp_GetUserMessagesByUserId_Result
    {
        /// <summary>
        /// messageDate is a string.
        /// </summary>
        public string messageDate { get; set; }
        public int messageId { get; set; }
        public string messageText { get; set; }
        public Nullable<int> messageTypeId { get; set; }
        public string ImageUrl { get; set; }
        public Nullable<int> PostId { get; set; }
        public string PostTitle { get; set; }
        /// <summary>
        /// UserMessageId and recieverUserId are plain ints, while senderUserId and messageTypeId
        /// are nullable.
        /// </summary>
        public int UserMessageId { get; set; }
        public bool IsSeen { get; set; }
        public Nullable<int> senderUserId { get; set; }
        public string senderUserName { get; set; }
        public string senderFullName { get; set; }
        public int recieverUserId { get; set; }
        public string recieverUserName { get; set; }
        public string recieverFullName { get; set; }
    }
}
