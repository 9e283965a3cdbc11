/*
 * Carries two integer limits, allReserveMax and reserveTypeMax, each reading 0 until assigned.
 */
namespace SellaLio.Model.Entities
{
    public partial class SP_Reserve_GetReserveServiceStatus_Result
    {
        public int allReserveMax { get; set; }
        public int reserveTypeMax { get; set; }
    }
}
