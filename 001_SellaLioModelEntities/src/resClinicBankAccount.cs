/*
 * Entity row pairing a clinic id with a bank account id.
 */
namespace SellaLio.Model.Entities
{
    public partial class resClinicBankAccount
    {
        public int ClinicId { get; set; }
        public int BankAccountId { get; set; }
    }
}
