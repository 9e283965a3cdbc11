/*
 * Minimal row shape holding only an Id and a Name.
 */
namespace SellaLio.Model.Entities
{
    public partial class SP_EMR_GetDoctorAdmission_Result
    {
        public int Id { get; set; }
        public string Name { get; set; }
    }
}
