using SellaLio.Domain.Models;
using SellaLio.Model.Entities;
using System.Collections.Generic;


namespace SellaLio.Repository.Repositories
{
    public interface IProductRepository
    {
        IEnumerable<Product> GetAll();

        /// <summary>
        /// Returns null for an unknown id.
        /// </summary>
        Product GetById(int id); 
        void Add(Product product); 
    }
}
