/*
 * Holds one post category: an id, a title, a description, an image URL and a typeId, which can be
 * null.
 */
using System;

namespace SellaLio.Model.Entities
{
    public partial class Sp_Reserve_GetPostCategories_Result
    {
        public int id { get; set; }
        public string title { get; set; }
        public string description { get; set; }
        public string imageUrl { get; set; }
        public Nullable<int> typeId { get; set; }
    }
}
