/*
 * Plain data holder for one received message, its read state and sender details, as public get/set
 * properties.
 */
using System;

namespace SellaLio.Model.Entities
{
    public class Sp_GetLastUserMessages_Result
    {
        public int MessageId { get; set; }
        public string MessageText { get; set; }
        public Nullable<System.DateTime> MessageDate { get; set; }
        public string ImageUrl { get; set; }
        public int UserMessageId { get; set; }
        public bool IsRead { get; set; }
        public int RecieverUserId { get; set; }
        /// <summary>
        /// Nullable, while RecieverUserId is a plain int, so a row can hold no sender id but always
        /// has a receiver id, which is 0 if unset.
        /// </summary>
        public Nullable<int> SenderUserId { get; set; }

        public string SenderFullName { get; set; }
    }
}
