/*
 * Maps rows of the drug table to Product objects, with the drug's Code exposed as the product's
 * Price, and adds new drug rows from products. Reads catch every exception and fall back to an
 * empty list or null, while Add lets database errors reach the caller.
 */
using SellaLio.Domain.Models;
using SellaLio.Model.Entities;
using System;
using System.Collections.Generic;
using System.Linq;


namespace SellaLio.Repository.Repositories
{
    public class ProductRepository : IProductRepository
    {
        private HealthEntities db = new HealthEntities();

        public IEnumerable<Product> GetAll()
        {
            try
            {
                // ToList runs the query inside the try, so a database failure is caught here
                // instead of surfacing later when the caller enumerates.
                return db.tblDrugs.Select(x => new Product
                {
                    Id = x.Id,
                    Name = x.Name,
                    Price = x.Code
                }).ToList();
            }
            catch (Exception ex)
            {
            }
            return new List<Product>();
        }

        /// <summary>
        /// Find returns null for an unknown id, and reading item.Id then throws. The catch turns
        /// that, or a database error, into null.
        /// </summary>
        public Product GetById(int id)
        {
            try
            {
                var item = db.tblDrugs.Find(id);
                return new Product
                {
                    Id = item.Id,
                    Name = item.Name,
                    Price = item.Code
                };
            }
            catch (Exception ex)
            {
            }

            return null;
        }

        public void Add(Product product)
        {
            // Only Name and Price are copied; the product's Id is not used.
            db.tblDrugs.Add(new tblDrug { Name = product.Name, Code = product.Price });
            db.SaveChanges();
        }

    }
}
