namespace SellaLio.Model.Entities
{
    /// <summary>
    /// One clinic-type row with id and title.
    /// </summary>
    public class Sp_Reserve_GetClinicType_Result
    {
        /// <summary>
        /// شماره نوع کلینیک
        /// </summary>
        public int id { get; set; }

        /// <summary>
        /// عنوان نوع کلینیک
        /// </summary>
        public string title { get; set; }
    }
}
