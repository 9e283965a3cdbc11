/*
 * Row shape for an item not yet synced: a long Id and tracking number.
 */
namespace SellaLio.Model.Entities
{
    public partial class Sepas_Get_Not_Synced_List_Result
    {
        public long Id { get; set; }
        public string TrackingNumber { get; set; }
    }
}
