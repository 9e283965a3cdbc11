namespace DbRun
{
	/// <summary>
	/// What DO does with the command: None runs it, Scalar reads the first value into ScalarResult,
	/// Reader loads the rows into TableResult. The other names are the same three modes.
	/// </summary>
	public enum RunMode
	{
		None,
		Scalar,
		Reader,
		ExecuteNonQuery = None,
		Executive = None,
		NonQuery = None,
		ExecuteScalar = Scalar,
		ExecuteReader = Reader,
		Readonly = Reader,
		DataTable = Reader,
		Table = Reader
	}
}
