/*
 * Holds three visit counts as plain ints; any count never assigned reads 0.
 */
namespace SellaLio.Model.Entities
{
    public class Sp_GetHospitalPostVisits_Result
    {
        public int highestVisits { get; set; }
        public int lowestVisits { get; set; }
        public int totalVisits { get; set; }
    }
}
