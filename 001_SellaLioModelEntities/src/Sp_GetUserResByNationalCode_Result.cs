using System;

namespace SellaLio.Model.Entities
{
    /// <summary>
    /// One row from the lookup-by-national-code procedure. InsuranceNumber and insuranceNumber1 are
    /// two separate columns that share the same description. Both must stay, because each binds by
    /// its own name. InsuranceId is nullable, so a user without insurance still maps.
    /// </summary>
    public class Sp_GetUserResByNationalCode_Result
    {
        /// <summary>
        /// نام
        /// </summary>
        public string FirstName { get; set; }

        /// <summary>
        /// نام خانوادگی
        /// </summary>
        public string LastName { get; set; }

        /// <summary>
        /// کد بیمه
        /// </summary>
        public Nullable<int> InsuranceId { get; set; }

        /// <summary>
        /// شماره بیمه
        /// </summary>
        public string InsuranceNumber { get; set; }

        /// <summary>
        /// شماره بیمه
        /// </summary>
        public string insuranceNumber1 { get; set; }

        /// <summary>
        /// تاریخ بیمه
        /// </summary>
        public string insuranceDate { get; set; }

        /// <summary>
        /// شماره همراه 
        /// </summary>
        public string mobile { get; set; }
    }
}
