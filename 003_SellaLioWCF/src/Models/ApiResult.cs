/*
 * Generic response envelope holding a typed payload, a text message and a success flag.
 */
namespace SellaLio.WCF.Models
{
    public class ApiResult<T>
    {
        public T data { get; set; }
        public string message { get; set; }
        public bool status { get; set; }
    }
}
