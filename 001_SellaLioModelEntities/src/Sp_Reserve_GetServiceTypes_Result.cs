/*
 * Describes one service type: its title, code, terminologyId, a long defaultCost and a
 * requireAppointment flag, which reads false when unset.
 */
namespace SellaLio.Model.Entities
{
    public partial class Sp_Reserve_GetServiceTypes_Result
    {
        public int id { get; set; }
        public string title { get; set; }
        public string code { get; set; }
        public string terminologyId { get; set; }
        public long defaultCost { get; set; }
        public bool requireAppointment { get; set; }
    }
}
