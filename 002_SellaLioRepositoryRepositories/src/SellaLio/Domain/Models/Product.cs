namespace SellaLio.Domain.Models
{
    /// <summary>
    /// A drug as the repositories hand it on; Price carries the drug's code.
    /// </summary>
    public class Product
    {
        public int Id { get; set; }
        public string Name { get; set; }
        public string Price { get; set; }
    }
}
