/*
 * Stores a bank account of a hospital: the bank id, account number, card number, Shaba and
 * DepositeID, with an IsActive flag.
 */
namespace SellaLio.Model.Entities
{
    public partial class resHospitalBankAccount
    {
        public int Id { get; set; }
        public int HospitalId { get; set; }
        public int BankId { get; set; }
        public string AccountNumber { get; set; }
        public string CardNumber { get; set; }
        public string Shaba { get; set; }
        public string DepositeID { get; set; }
        public bool IsActive { get; set; }
    
        public virtual tblHospital tblHospital { get; set; }
    }
}
