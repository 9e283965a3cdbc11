/*
 * Same four-member shape as the EMR insurance insert result; the class is partial, so other
 * declarations may add members.
 */
namespace SellaLio.Model.Entities
{
    public partial class SP_Reserve_InsertReserveTransaction_Result
    {
        public int Id { get; set; }
        public string Code { get; set; }
        public string Message { get; set; }
        public long ReserveTransactionId { get; set; }
    }
}
