/*
 * Holds one post row, field for field like the category-id paged row, with no logic of its own.
 */
namespace SellaLio.Model.Entities
{
    using System;
    
    public class Sp_GetPostsByCategoryNameAndPageNumber_Result
    {
        public string postDescription { get; set; }
        public string postImage { get; set; }
        public int postId { get; set; }
        public string postTitle { get; set; }
        public string postUrl { get; set; }
        public System.DateTime postCreatedDate { get; set; }
        public int postVisitCount { get; set; }
        /// <summary>
        /// RowNumber is nullable, so a row may carry no number.
        /// </summary>
        public Nullable<long> RowNumber { get; set; }
    }
}
