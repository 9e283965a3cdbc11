/*
 * Holds one post together with one category's id and title, as plain properties with no logic.
 */
namespace SellaLio.Model.Entities
{
    using System;
    
    public class Sp_GetPostDetailsById_Result
    {
        /// <summary>
        /// Unlike most dates in these classes, this is a real DateTime, not a string.
        /// </summary>
        public System.DateTime postCreatedDate { get; set; }
        public string postDescription { get; set; }
        public int postId { get; set; }
        public string postImage { get; set; }
        public string postTitle { get; set; }
        public string postUrl { get; set; }
        public int postVisitCount { get; set; }
        public int categoryId { get; set; }
        public string categoryTitle { get; set; }
    }
}
