/*
 * Holds one message with text, type id and title, an optional DateTime, a read flag, an image and
 * receiver names, as plain properties.
 */
namespace SellaLio.Model.Entities
{
    using System;
    
    public class Sp_GetUserMessagesByUserName_Result
    {
        /// <summary>
        /// MessageId is nullable here, so a row may carry no id.
        /// </summary>
        public Nullable<int> MessageId { get; set; }
        public string MessageText { get; set; }
        public Nullable<int> TypeId { get; set; }
        public string TypeTitle { get; set; }
        public Nullable<System.DateTime> MessageDate { get; set; }
        public Nullable<bool> IsRead { get; set; }
        public string ImageUrl { get; set; }
        public string RecieverUserName { get; set; }
        public string RecieverFullName { get; set; }
    }
}
