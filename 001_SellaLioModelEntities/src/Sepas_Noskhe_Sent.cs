/*
 * Stores one product line sent for a prescription: the prescription id, the product id and name,
 * and the route.
 */
namespace SellaLio.Model.Entities
{
    public partial class Sepas_Noskhe_Sent
    {
        public int Id { get; set; }
        public string PrescriptionID { get; set; }
        public string ProductName { get; set; }
        public string RouteName { get; set; }
        public string ProductId { get; set; }
    }
}
