/*
 * Links a receiving user to a messageId; senderUserId is nullable, and IsSeen defaults to false.
 */
using System;

namespace SellaLio.Model.Entities
{
    public class tblUserMessage
    {
        public int ID { get; set; }
        public int recieverUserId { get; set; }
        public int messageId { get; set; }
        public Nullable<int> senderUserId { get; set; }
        public bool IsSeen { get; set; }
    }
}
