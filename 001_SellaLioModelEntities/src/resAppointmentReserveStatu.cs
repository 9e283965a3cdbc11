/*
 * Lookup entity pairing an integer id with a code and its message text.
 */
namespace SellaLio.Model.Entities
{
    public partial class resAppointmentReserveStatu
    {
        public int Id { get; set; }
        public string Code { get; set; }
        public string Message { get; set; }
    }
}
