/*
 * Runs SQL text or stored procedures on one SqlConnection and keeps the last results in fields
 * that the properties read. A run can execute a non-query, read a scalar into ScalarResult, or
 * load a reader into TableResult or into a caller's table. Each run method clears the error
 * message, opens the connection if it is closed, attaches the active transaction, adds the
 * parameters and executes. On failure it shows a message box, stores the message and raises Error
 * instead of throwing. Its finally block closes the connection unless a transaction is active.
 * BeginTransaction must run before CommitTransaction or RollbackTransaction, and the connection
 * stays open between them.
 */
using System;
using System.Data;
using System.Data.SqlClient;
using System.Windows.Forms;
namespace DbRun
{
    public sealed class DbRun
    {
        /// <summary>
        /// While true, CloseConnection leaves the connection open, so every command run between
        /// Begin and Commit/Rollback shares the same connection and transaction.
        /// </summary>
        bool transactionIsActive;
        SqlConnection con;
        SqlTransaction tran;
        /// <summary>
        /// Only Scalar mode assigns this field, so after a non-query, a reader or a failed call,
        /// ScalarResult still returns the earlier scalar.
        /// </summary>
        object _value;
        /// <summary>
        /// Replaced only in Reader mode; other modes and failed runs leave the previous table in
        /// place.
        /// </summary>
        DataTable _table;
        /// <summary>
        /// An empty string means the last run succeeded; every run method resets it before doing
        /// anything else.
        /// </summary>
        string _errormessage;

        public DbRun(string ConnectionString)
        {
            con = new SqlConnection(ConnectionString);
            _errormessage = string.Empty;
        }
        /// <summary>
        /// Opens only from the Closed state, so a connection held open by a transaction is reused
        /// as is.
        /// </summary>
        private void OpenConnection()
        {
            if (con.State == ConnectionState.Closed)
                con.Open();
        }
        /// <summary>
        /// Skipped during a transaction, because closing the connection would end the transaction
        /// that later commands still need.
        /// </summary>
        private void CloseConnection()
        {
            if (!transactionIsActive)
                con.Close();
        }
        #region Transaction Members
        /// <summary>
        /// Exceptions from here are not caught, unlike in the run methods; after this call every
        /// run method attaches tran to its command.
        /// </summary>
        public void BeginTransaction()
        {
            OpenConnection();
            tran = con.BeginTransaction();
            transactionIsActive = true;
        }
        public void CommitTransaction()
        {
            // The flag is cleared, the transaction disposed and the connection closed; later calls
            // open it again.
            tran.Commit();
            // The flag must be cleared before CloseConnection, or CloseConnection would see an
            // active transaction and leave the connection open.
            transactionIsActive = false;
            tran.Dispose();
            CloseConnection();
        }
        /// <summary>
        /// Like CommitTransaction, this needs an earlier BeginTransaction, since tran is assigned
        /// only there.
        /// </summary>
        public void RollbackTransaction()
        {
            tran.Rollback();
            transactionIsActive = false;
            tran.Dispose();
            CloseConnection();
        }
        #endregion

        #region Run Query
        /// <summary>
        /// Runs SQL text; RunMode picks ExecuteNonQuery, ExecuteScalar or a reader loaded into a
        /// new table. Callers learn of failure through Successful, ErrorMessage or the Error event,
        /// not through an exception.
        /// </summary>
        public void DO(string query, RunMode mode = RunMode.None, params Parameter[] parameters)
        {
            _errormessage = string.Empty;
            try
            {
                OpenConnection();
                SqlCommand cmd = new SqlCommand(query, con);
                // A command on a connection with an open transaction has to carry that
                // transaction, so it is attached only while the flag is set.
                if (transactionIsActive) cmd.Transaction = tran;
                // An explicit null params array is skipped. Parameters marked NoType get a type
                // inferred from their value by AddWithValue; the others are added with their
                // declared Type.
                if (parameters != null)
                    foreach (Parameter parameter in parameters)
                        if (parameter.NoType)
                            cmd.Parameters.AddWithValue(parameter.Name, parameter.Value);
                        else
                            cmd.Parameters.Add(parameter.Name, parameter.Type).Value = parameter.Value;
                switch (mode)
                {
                    case RunMode.None:
                        cmd.ExecuteNonQuery();
                        break;
                    case RunMode.Scalar:
                        _value = cmd.ExecuteScalar();
                        break;
                    case RunMode.Reader:
                        _table = new DataTable();
                        _table.Load(cmd.ExecuteReader());
                        break;
                }
            }
            catch (SqlException sqlEx)
            {
                // The full exception text is shown in a dialog on every failure, even when an
                // Error handler is attached.
                BRIREVIA.UI.MessageBox.MMessageBox.Show(sqlEx.ToString(), MessageBoxIcon.Error);
                // Error 547 is SQL Server's constraint-conflict number; only this overload swaps
                // it for a fixed message saying the record is linked to another table.
                if (sqlEx.Number == 547)
                    _errormessage = "رکورد مورد نظر با جدول دیگری در ارتباط است";
                else
                    _errormessage = sqlEx.Message;
                // Raised only after _errormessage is set, so a handler can read ErrorMessage.
                if (Error != null)
                    Error(this, EventArgs.Empty);
            }
            catch (Exception ex)
            {
                BRIREVIA.UI.MessageBox.MMessageBox.Show(ex.ToString(), MessageBoxIcon.Error);
                _errormessage = ex.Message;
                if (Error != null)
                    Error(this, EventArgs.Empty);
            }
            finally
            {
                // Inside a transaction this leaves the connection open; otherwise each call closes
                // what it opened.
                CloseConnection();
            }
        }
        #endregion
        #region Fill Table
        /// <summary>
        /// Runs a stored procedure and loads its rows into the caller's table, which must not be
        /// null. When the table comes first, the name is a procedure; when the string comes first
        /// (next overload), it is SQL text.
        /// </summary>
        public void Fill(ref DataTable table, string spName, params Parameter[] parameters)
        {
            _errormessage = string.Empty;
            try
            {
                OpenConnection();
                SqlCommand cmd = new SqlCommand(spName, con);
                cmd.CommandType = CommandType.StoredProcedure;
                if (transactionIsActive) cmd.Transaction = tran;
                if (parameters != null)
                    foreach (Parameter parameter in parameters)
                        if (parameter.NoType)
                            cmd.Parameters.AddWithValue(parameter.Name, parameter.Value);
                        else
                            cmd.Parameters.Add(parameter.Name, parameter.Type).Value = parameter.Value;
                table.Load(cmd.ExecuteReader());
            }
            catch (Exception ex)
            {
                BRIREVIA.UI.MessageBox.MMessageBox.Show(ex.ToString(), MessageBoxIcon.Error);
                _errormessage = ex.Message;
                if (Error != null)
                    Error(this, EventArgs.Empty);
            }
            finally
            {
                CloseConnection();
            }
        }
        /// <summary>
        /// Same as the stored-procedure Fill but runs spName-free SQL text, with CommandType left
        /// at its default of Text.
        /// </summary>
        public void Fill(string query, ref DataTable table, params Parameter[] parameters)
        {
            _errormessage = string.Empty;
            try
            {
                OpenConnection();
                SqlCommand cmd = new SqlCommand(query, con);
                if (transactionIsActive) cmd.Transaction = tran;
                if (parameters != null)
                    foreach (Parameter parameter in parameters)
                        if (parameter.NoType)
                            cmd.Parameters.AddWithValue(parameter.Name, parameter.Value);
                        else
                            cmd.Parameters.Add(parameter.Name, parameter.Type).Value = parameter.Value;
                table.Load(cmd.ExecuteReader());
            }
            catch (Exception ex)
            {
                BRIREVIA.UI.MessageBox.MMessageBox.Show(ex.ToString(), MessageBoxIcon.Error);
                _errormessage = ex.Message;
                if (Error != null)
                    Error(this, EventArgs.Empty);
            }
            finally
            {
                CloseConnection();
            }
        }
        #endregion
        #region Run Stored Procedure
        /// <summary>
        /// Stored-procedure form of DO. Here the mode comes first, and every exception,
        /// SqlException included, reports its own Message with no 547 mapping.
        /// </summary>
        public void DO(RunMode mode, string spName, params Parameter[] parameters)
        {
            _errormessage = string.Empty;
            try
            {
                OpenConnection();
                SqlCommand cmd = new SqlCommand(spName, con);
                cmd.CommandType = CommandType.StoredProcedure;
                if (transactionIsActive) cmd.Transaction = tran;
                if (parameters != null)
                    foreach (Parameter parameter in parameters)
                        if (parameter.NoType)
                            cmd.Parameters.AddWithValue(parameter.Name, parameter.Value);
                        else
                            cmd.Parameters.Add(parameter.Name, parameter.Type).Value = parameter.Value;
                switch (mode)
                {
                    case RunMode.None:
                        cmd.ExecuteNonQuery();
                        break;
                    case RunMode.Scalar:
                        _value = cmd.ExecuteScalar();
                        break;
                    case RunMode.Reader:
                        _table = new DataTable();
                        _table.Load(cmd.ExecuteReader());
                        break;
                }
            }
            catch (Exception ex)
            {
                BRIREVIA.UI.MessageBox.MMessageBox.Show(ex.ToString(), MessageBoxIcon.Error);
                _errormessage = ex.Message;
                if (Error != null)
                    Error(this, EventArgs.Empty);
            }
            finally
            {
                CloseConnection();
            }
        } 
        #endregion
        #region Properties
        public object ScalarResult
        {
            get
            {
                return _value;
            }
        }
        public DataTable TableResult { get { return _table; } }
        public string ErrorMessage { get { return _errormessage; } }
        /// <summary>
        /// Reflects only the most recent run; a new instance reports true before any call.
        /// </summary>
        public bool Successful { get { return string.IsNullOrEmpty(_errormessage); } }
        #endregion
        #region Events
        /// <summary>
        /// Raised by each run method after a failure; it carries EventArgs.Empty, so handlers read
        /// ErrorMessage for details.
        /// </summary>
        public event EventHandler Error;
        #endregion
    }
}
