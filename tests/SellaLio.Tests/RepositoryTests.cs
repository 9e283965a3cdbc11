/*
 * Checks three repositories against the Health database: LogRepository rows are read back with raw
 * SQL, EFileRepository.UpdatePassword's return codes and stored password are checked, and
 * ProductRepository's mapping between tblDrug and Product is checked in both directions. Rows are
 * inserted through a fresh HealthEntities context by Added and read back through another one, so
 * each assertion sees what was committed rather than an entity cached by a context. Every test
 * makes its keys unique with a Guid, so tests and repeated runs can share the database without
 * finding each other's rows.
 */
using System;
using System.Linq;
using SellaLio.Domain.Models;
using SellaLio.Model.Entities;
using SellaLio.Repository.Repositories;
using Xunit;

namespace SellaLio.Tests
{
    // Runs through the SQL Server stand-in (stubs/start-services) on the Health database; each test adds its own rows.
    public class RepositoryTests
    {
        /// <summary>
        /// Receives the tblServiceLog columns; SqlQuery fills it by matching column names to
        /// property names, so TerminalId is nullable to accept a NULL column.
        /// </summary>
        class LogRow
        {
            public string Type { get; set; }
            public string MethodName { get; set; }
            public string Message { get; set; }
            public string Source { get; set; }
            public int? TerminalId { get; set; }
        }

        static LogRow ReadLog(string methodName)
        {
            // Single throws unless exactly one row has this method name, so a call that wrote no
            // row, or wrote two, fails the test here.
            using (var db = new HealthEntities())
                return db.Database.SqlQuery<LogRow>("SELECT [Type], [MethodName], [Message], [Source], [TerminalId] FROM [tblServiceLog] WHERE [MethodName] = @p0", methodName).Single();
        }

        /// <summary>
        /// Saves the entity in its own short-lived context and returns it; the tests rely on the
        /// save having set the entity's Id before they pass it to a repository.
        /// </summary>
        static T Added<T>(T entity) where T : class
        {
            using (var db = new HealthEntities())
            {
                db.Set<T>().Add(entity);
                db.SaveChanges();
            }
            return entity;
        }

        [Theory]
        [InlineData(false, "Log")]
        [InlineData(true, "Error")]
        public void AddLogAndAddError_WriteARowOfTheirType(bool error, string type)
        {
            // The Guid makes the method name unique, which is what lets ReadLog pick out exactly
            // this call's row.
            string method = "Method " + Guid.NewGuid();
            if (error) new LogRepository().AddError(method, "the message", 41);
            else new LogRepository().AddLog(method, "the message", 41);

            LogRow row = ReadLog(method);
            Assert.Equal(type, row.Type);
            Assert.Equal("the message", row.Message);
            Assert.Equal("SellaLioWCF", row.Source);
            Assert.Equal(41, row.TerminalId);
        }

        [Fact]
        public void AddError_WithException_ChainsInnerMessagesInSource()
        {
            string method = "Method " + Guid.NewGuid();
            var exception = new Exception("A", new InvalidOperationException("B", new ArgumentException("C")));

            new LogRepository().AddError(exception, method, "failed", 7);

            LogRow row = ReadLog(method);
            Assert.Equal("Error", row.Type);
            Assert.Equal("failed", row.Message);
            string nl = Environment.NewLine;
            // The expected Source starts with the outer message, and each inner exception adds a
            // newline and an "Inner Exception: " prefix, from outermost to innermost.
            Assert.Equal("A" + nl + "Inner Exception: B" + nl + "Inner Exception: C", row.Source);
            Assert.Equal(7, row.TerminalId);
        }

        [Fact]
        public void UpdatePassword_KnownUser_Returns7AndStoresEncodedPassword()
        {
            var user = Added(new tblHISUser { Name = "HIS", Username = "his-" + Guid.NewGuid(), Password = "secret" });

            // Return codes: 7 for a found user whose password was re-encoded; the tests below
            // expect 1 for an unknown user and 8 for a user with no password.
            Assert.Equal(7, new EFileRepository().UpdatePassword(user.Id));

            // HMAC-MD5 of "secret" with the key test-encoding-key of the tests' settings
            using (var db = new HealthEntities())
                Assert.Equal("D3-D3-7C-D0-6C-44-3C-5B-A2-5F-3C-F0-53-8B-AC-EB", db.tblHISUsers.Find(user.Id).Password);
        }

        [Fact]
        public void UpdatePassword_UnknownUser_Returns1()
        {
            // int.MaxValue is used as an id that no row has.
            Assert.Equal(1, new EFileRepository().UpdatePassword(int.MaxValue));
        }

        [Fact]
        public void UpdatePassword_UserWithoutPassword_Returns8()
        {
            // No Password is set, so the stored password is null.
            var user = Added(new tblHISUser { Username = "his-" + Guid.NewGuid() });

            Assert.Equal(8, new EFileRepository().UpdatePassword(user.Id));
        }

        [Fact]
        public void GetAllAndGetById_MapNameAndCodeToProduct()
        {
            var drug = Added(new tblDrug { Name = "Drug " + Guid.NewGuid(), Code = "C-" + Guid.NewGuid() });
            var repository = new ProductRepository();

            Product listed = repository.GetAll().Single(p => p.Id == drug.Id);
            Product found = repository.GetById(drug.Id);

            foreach (Product product in new[] { listed, found })
            {
                Assert.Equal(drug.Name, product.Name);
                // The drug's Code is carried in Product.Price, both when reading here and when
                // adding in Add_StoresDrugWithNameAndCode.
                Assert.Equal(drug.Code, product.Price);
            }
        }

        [Fact]
        public void GetById_UnknownId_ReturnsNull()
        {
            Assert.Null(new ProductRepository().GetById(int.MaxValue));
        }

        [Fact]
        public void Add_StoresDrugWithNameAndCode()
        {
            string name = "Drug " + Guid.NewGuid();

            new ProductRepository().Add(new Product { Name = name, Price = "P-42" });

            using (var db = new HealthEntities())
                Assert.Equal("P-42", db.tblDrugs.Single(d => d.Name == name).Code);
        }
    }
}
