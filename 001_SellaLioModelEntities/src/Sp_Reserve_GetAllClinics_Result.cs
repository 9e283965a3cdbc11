using System;

namespace SellaLio.Model.Entities
{
    /// <summary>
    /// One clinic row in the full list. The two quota fields and the flags are non-nullable, so the
    /// procedure must supply them for every clinic. provinceId is nullable, while countryId is not.
    /// </summary>
    public class Sp_Reserve_GetAllClinics_Result
    {
        /// <summary>
        /// شماره مرکز درمانی
        /// </summary>
        public int id { get; set; }

        /// <summary>
        /// نام مرکز درمانی
        /// </summary>
        public string title { get; set; }

        /// <summary>
        /// آدرس مرکز درمانی
        /// </summary>
        public string address { get; set; }

        /// <summary>
        /// آدرس تصویر
        /// </summary>
        public string imageUrl { get; set; }    

        /// <summary>
        /// شماره شهر
        /// </summary>
        public int cityId { get; set; }

        /// <summary>
        /// نام شهر
        /// </summary>
        public string cityName { get; set; }

        /// <summary>
        /// شماره استان
        /// </summary>
        public Nullable<int> provinceId { get; set; }

        /// <summary>
        /// نام استان
        /// </summary>
        public string provinceName { get; set; }

        /// <summary>
        /// شماره کشور
        /// </summary>
        public int countryId { get; set; }

        /// <summary>
        /// نام کشور
        /// </summary>
        public string countryName { get; set; }

        /// <summary>
        /// آیا درگاه سپاس فعال است
        /// </summary>
        public bool isSepasActive { get; set; }

        /// <summary>
        /// آیا نوبت دهی به دلخواه فعال است
        /// </summary>
        public bool chooseAppointmentEnabled { get; set; }

        /// <summary>
        /// سهمیه روزانه نوبت در مطب
        /// </summary>
        public int clinicReserveQuota { get; set; }

        /// <summary>
        /// سهمیه روزانه نوبت دکتر در مطب
        /// </summary>
        public int doctorReserveQuota { get; set; }
    }

    
}
