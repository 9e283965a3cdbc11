/*
 * Holds one post with the same fields as the paged post rows, minus RowNumber, and no logic.
 */
namespace SellaLio.Model.Entities
{
    using System;
    
    public class Sp_GetPostsByCategoryId_Result
    {
        public string postDescription { get; set; }
        public string postImage { get; set; }
        public int postId { get; set; }
        public string postTitle { get; set; }
        public string postUrl { get; set; }
        public System.DateTime postCreatedDate { get; set; }
        public int postVisitCount { get; set; }
    }
}
