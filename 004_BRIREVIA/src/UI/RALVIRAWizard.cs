using System;
using System.ComponentModel;
using System.Windows.Forms;

namespace BRIREVIA.UI
{
	/// <summary>
	/// Collection of parameter for step event
	/// </summary>
	public class RALVIRAStepEventArgs
	{
		#region Members
		/// <summary>
		/// Starts false, so the step changes unless a handler sets Cancel to true.
		/// </summary>
		private bool _cancel = false;
		/// <summary>
		/// If true, then step of wizard is not changed
		/// </summary>
		[Category("RALVIRA"),
		Browsable(true), Description("")]
		public bool Cancel
		{
			get
			{
				return _cancel;
			}
			set
			{
				_cancel = value;
			}
		}
		/// <summary>
		/// Step index
		/// </summary>
		public int Index = 0;
		/// <summary>
		/// Form name at step
		/// </summary>
		public string FormName;
		/// <summary>
		/// Read-only: it is set only by the constructor, and a null StepData passed there stays
		/// null.
		/// </summary>
		private StepData _specialdata;
		/// <summary>
		/// Special data
		/// </summary>
		[Category("RALVIRA"), Description(""),
		Browsable(true)]
		public StepData SpecialData
		{
			get { return _specialdata; }
		}
		#endregion
		/// <summary>
		/// Defualt constructor
		/// </summary>
		/// <param name="index">Index of switch step</param>
		/// <param name="formname">Form name at switch step</param>
		/// <param name="stepdata">Data info of type step</param>
		public RALVIRAStepEventArgs(int index, string formname, StepData stepdata)
		{
			// Index and FormName are public fields, so handlers can overwrite them, unlike
			// Cancel's backing field and SpecialData.
			Index = index;
			FormName = formname;
			_specialdata = stepdata;
		}//RALVIRAStepEventArgs
	}//RALVIRAStepEventArgs




	/// <summary>
	/// Old and new step index of a step change
	/// </summary>
	public class StepData
	{
		private int _oldstep;
		private int _newstep;
		/// <summary>
		/// Constructor
		/// </summary>
		/// <param name="oldstep">Old step index</param>
		/// <param name="newstep">Step index</param>
		public StepData(int oldstep, int newstep)
		{
			// Both indexes are stored as given, with no range check and no ordering between the
			// old and new step.
			_oldstep = oldstep;
			_newstep = newstep;
		}
		/// <summary>
		/// Step index before change
		/// </summary>
		[Description(""),
		Browsable(true), Category("RALVIRA")]
		public int OldStep
		{
			get
			{
				return _oldstep;
			}
		}
		/// <summary>
		/// New step index after change
		/// </summary>
		[Browsable(true), Description(""),
		Category("RALVIRA")]
		public int NewStep
		{
			get
			{
				return _newstep;
			}
		}
	}//StepData




	/// <summary>
	/// A step of the wizard
	/// </summary>
	public class RALVIRAWizardStep
	{
		#region Members
		/// <summary>
		/// Starts empty rather than null, so readers of Text need no null check until a caller
		/// assigns null.
		/// </summary>
		private string _text = string.Empty;

		[Description("متن")]
		public string Text
		{
			get { return _text; }
			set { _text = value; }
		}
		/// <summary>
		/// No step control by default; callers must allow for null until it is assigned.
		/// </summary>
		private UserControl _stepcontrol;
		/// <summary>
		/// Current step userform
		/// </summary>
		[Category("RALVIRA"), Browsable(true),
		Description("")]
		public UserControl StepControl
		{
			get { return _stepcontrol; }
			set { _stepcontrol = value; }
		}

		/// <summary>
		/// Designer stores the form's full name as a plain string and does not check it.
		/// </summary>
		private string _designer;
		/// <summary>
		/// Full name of the current step form
		/// </summary>
		[Description("نام کامل فرم")]
		public string Designer
		{
			get { return _designer; }
			set { _designer = value; }
		}
		#endregion
	}//RALVIRAWizardStep
}//RALVIRAWizard
