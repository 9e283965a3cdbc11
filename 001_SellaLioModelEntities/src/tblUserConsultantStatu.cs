/*
 * Stores a UserId–ConsultantUserId pair with IsFavorite and IsBlocked flags, plus two tblUser
 * references, tblUser and tblUser1.
 */
namespace SellaLio.Model.Entities
{
    public class tblUserConsultantStatu
    {
        public int Id { get; set; }
        public int UserId { get; set; }
        public int ConsultantUserId { get; set; }
        public bool IsFavorite { get; set; }
        public bool IsBlocked { get; set; }
    
        public virtual tblUser tblUser { get; set; }
        public virtual tblUser tblUser1 { get; set; }
    }
}
