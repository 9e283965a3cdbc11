/*
 * Holds one post row with a created DateTime and a visit count; the class does no paging itself.
 */
namespace SellaLio.Model.Entities
{
    using System;
    
    public class Sp_GetPostsByCategoryIdAndPageNumber_Result
    {
        public string postDescription { get; set; }
        public string postImage { get; set; }
        public int postId { get; set; }
        public string postTitle { get; set; }
        public string postUrl { get; set; }
        public System.DateTime postCreatedDate { get; set; }
        public int postVisitCount { get; set; }
        /// <summary>
        /// RowNumber is an optional 64-bit value that is only carried along here.
        /// </summary>
        public Nullable<long> RowNumber { get; set; }
    }
}
