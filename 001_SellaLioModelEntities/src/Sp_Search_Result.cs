/*
 * Carries one post row with its category fields. Every numeric and date field is non-nullable, so
 * each row has values for all of them.
 */
namespace SellaLio.Model.Entities
{
    using System;
    using System.Data.Entity.Core.Objects;

    public class Sp_Search_Result
    {
        public string categoryDescription { get; set; }
        public string categoryIcon { get; set; }
        public int categoryId { get; set; }
        public string categoryTitle { get; set; }
        /// <summary>
        /// postCreatedDate is a DateTime rather than text, so rows can be compared by date
        /// directly.
        /// </summary>
        public System.DateTime postCreatedDate { get; set; }
        public string postDescription { get; set; }
        public int postId { get; set; }
        public string postImage { get; set; }
        public string postTitle { get; set; }
        public string postUrl { get; set; }
        public int postVisitCount { get; set; }
    }
}
