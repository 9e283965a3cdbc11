/*
 * Holds an Id, Code, Message and a long ReserveTransactionId; unset strings read null and unset
 * numbers read 0.
 */
namespace SellaLio.Model.Entities
{
    public partial class SP_Reserve_InsertEmrInsurance_Result
    {
        public int Id { get; set; }
        public string Code { get; set; }
        public string Message { get; set; }
        public long ReserveTransactionId { get; set; }
    }
}
