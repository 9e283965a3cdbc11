namespace SellaLio.Model.Entities
{
    /// <summary>
    /// One insurance row accepted by a clinic. free, freeFranchise and supplementary are
    /// independent non-nullable flags.
    /// </summary>
    public class Sp_Reserve_GetClinicInsurances_Result
    {
        /// <summary>
        /// شماره بیمه/کمک بیمه
        /// </summary>
        public int id { get; set; }

        /// <summary>
        /// عنوان بیمه/کمک بیمه
        /// </summary>
        public string title { get; set; }

        /// <summary>
        /// آیا دارای سقف است
        /// </summary>
        public bool freeFranchise { get; set; }

        /// <summary>
        /// آیا رایگان است
        /// </summary>
        public bool free { get; set; }

        /// <summary>
        /// آیا بیمه تکمیلی/کمک بین می باشد
        /// </summary>
        public bool supplementary { get; set; }

        /// <summary>
        /// شماره مطب
        /// </summary>
        public int clinicId { get; set; }

        /// <summary>
        /// شماره مؤسسه
        /// </summary>
        public int hospitalId { get; set; }
    }
}
