/*
 * Holds one menu item with titles, icon, URL, login URL and an optional parent id.
 */
namespace SellaLio.Model.Entities
{
    using System;
    
    public class Sp_GetUserMenuByUserName_Result
    {
        public string faTitle { get; set; }
        public string menuIcon { get; set; }
        public int menuId { get; set; }
        public string menuUrl { get; set; }
        public string panelTitle { get; set; }
        public string loginUrl { get; set; }
        /// <summary>
        /// parentId is nullable; the class builds no tree from it.
        /// </summary>
        public Nullable<int> parentId { get; set; }
    }
}
