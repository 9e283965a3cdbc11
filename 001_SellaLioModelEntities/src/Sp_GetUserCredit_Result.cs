/*
 * Holds three 64-bit sums; currentCredit is stored, not computed from the other two.
 */
namespace SellaLio.Model.Entities
{
    public class Sp_GetUserCredit_Result
    {
        public long tranactionSum { get; set; }
        public long spendSum { get; set; }
        public long currentCredit { get; set; }
    }
}
