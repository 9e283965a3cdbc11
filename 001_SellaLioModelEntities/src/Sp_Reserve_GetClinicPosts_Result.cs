using System;

namespace SellaLio.Model.Entities
{
    /// <summary>
    /// One post row for a clinic. RowNumber is the page position; no total count comes with it.
    /// </summary>
    public class Sp_Reserve_GetClinicPosts_Result
    {
        /// <summary>
        /// شماره مطلب
        /// </summary>
        public int id { get; set; }

        /// <summary>
        /// عنوان مطلب
        /// </summary>
        public string title { get; set; }

        /// <summary>
        /// متن مطلب
        /// </summary>
        public string description { get; set; }

        /// <summary>
        /// آدرس تصویر مطلب
        /// </summary>
        public string imageUrl { get; set; }

        /// <summary>
        /// تاریخ انتشار
        /// </summary>
        public string date { get; set; }

        /// <summary>
        /// تعداد بازدید
        /// </summary>
        public int visits { get; set; }

        /// <summary>
        /// شماره گروه
        /// </summary>
        public Nullable<int> categoryId { get; set; }

        /// <summary>
        /// عنوان گروه
        /// </summary>
        public string categoryTitle { get; set; }

        /// <summary>
        /// نوع گروه
        /// </summary>
        public Nullable<int> categoryType { get; set; }

        /// <summary>
        /// شماره مؤسسه
        /// </summary>
        public int hospitalId { get; set; }

        /// <summary>
        /// ردیف
        /// </summary>
        public Nullable<long> RowNumber { get; set; }
    }
}
