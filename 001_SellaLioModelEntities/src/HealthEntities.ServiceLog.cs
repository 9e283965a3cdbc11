/*
 * Calls the Sp_AddServiceLog stored procedure through the ObjectContext that sits behind this
 * DbContext. Each of the six arguments becomes one named ObjectParameter, and ExecuteFunction runs
 * the procedure with them.
 */
using System;
using System.Data.Entity;
using System.Data.Entity.Infrastructure;
using System.Data.Entity.Core.Objects;

namespace SellaLio.Model.Entities
{
    public partial class HealthEntities : DbContext
    {
        /// <summary>
        /// Writes one row of the service log through the stored procedure.
        /// </summary>
        public virtual int Sp_AddServiceLog(string type, string date, string methodName, string message, string source, Nullable<int> terminalId)
        {
            // A null argument still produces a parameter, typed as string and carrying no value,
            // so the procedure always receives all six names.
            var typeParameter = type != null ?
                new ObjectParameter("Type", type) :
                new ObjectParameter("Type", typeof(string));
    
            var dateParameter = date != null ?
                new ObjectParameter("Date", date) :
                new ObjectParameter("Date", typeof(string));
    
            var methodNameParameter = methodName != null ?
                new ObjectParameter("MethodName", methodName) :
                new ObjectParameter("MethodName", typeof(string));
    
            var messageParameter = message != null ?
                new ObjectParameter("Message", message) :
                new ObjectParameter("Message", typeof(string));
    
            var sourceParameter = source != null ?
                new ObjectParameter("Source", source) :
                new ObjectParameter("Source", typeof(string));
    
            // When terminalId has no value, the parameter is typed as int and left empty, in the
            // same way as the null strings above.
            var terminalIdParameter = terminalId.HasValue ?
                new ObjectParameter("TerminalId", terminalId) :
                new ObjectParameter("TerminalId", typeof(int));
    
            // For a function import that returns no result set, ExecuteFunction returns the number
            // of rows affected.
            return ((IObjectContextAdapter)this).ObjectContext.ExecuteFunction("Sp_AddServiceLog", typeParameter, dateParameter, methodNameParameter, messageParameter, sourceParameter, terminalIdParameter);
        }
    }
}
