/*
 * Pairs an integer Id with a Tel string and a Message string.
 */
namespace SellaLio.Model.Entities
{
    public class T_SMS_Ready_To_Send
    {
        public int Id { get; set; }
        public string Tel { get; set; }
        public string Message { get; set; }
    }
}
