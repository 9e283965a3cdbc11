using System;

namespace SellaLio.Model.Entities
{
    /// <summary>
    /// One clinic-insurance link. IsPrimary is required, while IsSupplementary is nullable, so the
    /// two flags are not always complementary.
    /// </summary>
    public class Sp_Reserve_GetClinicByInsurance_Result
    {
        /// <summary>
        /// شماره کلینیک
        /// </summary>
        public int ClinicId { get; set; }

        /// <summary>
        /// عنوان کلینیک
        /// </summary>
        public string Title { get; set; }

        /// <summary>
        /// آیا بیمه اصلی است
        /// </summary>
        public bool IsPrimary { get; set; }

        /// <summary>
        /// آیا بیمه تکمیلی  است
        /// </summary>
        public Nullable<bool> IsSupplementary { get; set; }

        /// <summary>
        /// کد بیمه
        /// </summary>
        public int InsuranceId { get; set; }
    }
}
