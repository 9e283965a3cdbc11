using System;
using System.Linq;
using SellaLio.Domain.Models;
using SellaLio.Repository.Repositories;

namespace SellaLio.Repository.Example
{
    /// <summary>
    /// Example for the repository library, on the Health database through the SQL Server stand-in
    /// (stubs/start-services): adds a product and lists them, finds one by id, updates a hospital
    /// user's password and writes a log line. Arguments: [product name] [product code] [hospital user id].
    /// </summary>
    class Program
    {
        static void Main(string[] args)
        {
            var products = new ProductRepository();
            products.Add(new Product { Name = args.Length > 0 ? args[0] : "Acetaminophen 500", Price = args.Length > 1 ? args[1] : "ACE-500" });
            foreach (Product p in products.GetAll())
                Console.WriteLine($"{p.Id}\t{p.Name}\t{p.Price}");

            Product found = products.GetById(products.GetAll().Max(p => p.Id));
            Console.WriteLine($"Product {found.Id}: {found.Name} ({found.Price})");

            int hospitalUserId = args.Length > 2 ? int.Parse(args[2]) : 1;
            Console.WriteLine($"UpdatePassword({hospitalUserId}): {new EFileRepository().UpdatePassword(hospitalUserId)} (7 updated, 1 no such user, 8 failed)");

            new LogRepository().AddLog("Example", "Repository example ran", 0);
            Console.WriteLine("Log line written to tblServiceLog.");
        }
    }
}
