using System;
using System.Data;

namespace DbRun
{
	/// <summary>
	/// نمایانگر یک پارامتر است که به همراه تابع های دسترسی به پایگاه داده برای ارسال مقدار استفاده می شود
	/// توابع ارسال دهنده این پارامتر عبارتند از 
	///  
	/// GetByParameters
	/// Execute
	/// GetDataReader
	/// 
	/// 	
	/// </summary>
	public sealed class Parameter
	{
		/// <summary>
		/// آیا نوع داده 
		/// چهت ارسال باید در نظر گرفته شود یا خیر
		/// </summary>
		/// <remarks>مقدار دهی خواهد شد false نوع داده به صورت پیش فرض </remarks>
		private bool _noType;

		/// <summary>
		/// نام پارامتر
		/// </summary>
		private string _name;

		/// <summary>
		/// مقدار پارامتر
		/// </summary>
		private object _value;

		/// <summary>
		/// نوع داده
		/// </summary>
		private SqlDbType _type;

		/// <summary>
		/// Typeless form: NoType is true, so Type keeps its default value and only the name and
		/// value are meant to be used.
		/// </summary>
		public Parameter(string name, object value)
		{
			_noType = true;
			_name = name;
			_value = value;
		}

		/// <summary>
		/// Typed form without a value: Value reads as DBNull.Value until it is set.
		/// </summary>
		public Parameter(string name, SqlDbType type)
		{
			_name = name;
			_type = type;
			_noType = false;
		}

		public Parameter(string name, SqlDbType type, object value) : this(name, type)
		{
			_value = value;
		}

		/// <summary>
		/// نام پارامتر
		/// </summary>
		/// <remarks>
		/// تغییر ناپذیر
		/// </remarks>
		public string Name
		{
			get
			{
				return _name;
			}
		}

		/// <summary>
		/// مقدار پارامتر
		/// </summary>
		public object Value
		{
			get
			{
				// A null value is reported as DBNull.Value, because ADO.NET parameters need DBNull
				// rather than null to send SQL NULL.
				if (_value == null)
					return DBNull.Value;
				return _value;
			}
			set
			{
				_value = value;
			}
		}

		/// <summary>
		/// داده ارسالی نوع
		/// </summary>
		public SqlDbType Type 
		{ 
			get
			{
				return _type;
			} 
		}

		/// <summary>
		/// آیا نوع داده 
		/// چهت ارسال باید در نظر گرفته شود یا خیر
		/// </summary>
		public bool NoType 
		{ 
			get
			{
				return _noType;
			}
		}
	}
}
