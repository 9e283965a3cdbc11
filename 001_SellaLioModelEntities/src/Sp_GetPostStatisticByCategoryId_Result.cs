/*
 * Holds six optional post counts and does no computation of its own.
 */
namespace SellaLio.Model.Entities
{
    using System;
    
    public class Sp_GetPostStatisticByCategoryId_Result
    {
        /// <summary>
        /// Each field is nullable; null means no value, and reading .Value on it then throws.
        /// </summary>
        public Nullable<int> postsCount { get; set; }
        public Nullable<int> highestPostCount { get; set; }
        public Nullable<int> lowestPostCount { get; set; }
        public Nullable<int> postAllVisited { get; set; }
        public Nullable<int> mostLikedPostCount { get; set; }
        public Nullable<int> mostRatedPostCount { get; set; }
    }
}
