/*
 * Links a hospital to a banking type by their ids, with navigation to both related rows.
 */
namespace SellaLio.Model.Entities
{
    public partial class resHospitalBankingType
    {
        public int Id { get; set; }
        public int HospitalId { get; set; }
        public int BankingTypeId { get; set; }
    
        public virtual resBankingType resBankingType { get; set; }
        public virtual tblHospital tblHospital { get; set; }
    }
}
