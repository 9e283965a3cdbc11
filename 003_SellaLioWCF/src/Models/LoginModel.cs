/*
 * Plain login input of terminal id, username and password, with no attributes.
 */
using System.ComponentModel.DataAnnotations;

namespace SellaLio.WCF.Models
{
    public class LoginModel
    {
        public int TerminalId { get; set; }
        public string Username { get; set; }
        public string Password { get; set; }
    }
}
