/*
 * Entity class with no members in the model's entities namespace.
 */
namespace SellaLio.Model.Entities
{
    public class tblUserBankAccount
    {
    }
}
