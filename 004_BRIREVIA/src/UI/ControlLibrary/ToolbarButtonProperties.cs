using System.Windows.Forms;
using System.ComponentModel;

namespace BRIREVIA.UI.ControlLibrary
{
	/// <summary>
	/// Plain settings holder: the field initializers match each DefaultValue attribute, so the
	/// designer serializes only changed values.
	/// </summary>
	public class ToolbarButtonProperties
	{
		#region Members
		/// <summary>
		/// Null means the button has no image, which matches DefaultValue(null).
		/// </summary>
		private System.Drawing.Image _image = null;
		/// <summary>
		/// Image of button
		/// </summary>
		[Browsable(true), Description(""),
		DefaultValue(null),Category("RALVIRA")]
		public System.Drawing.Image Image
		{
			get{ return _image;} set{_image = value;}
		}
		/// <summary>
		/// Text and Tooltip start empty rather than null, matching their DefaultValue("").
		/// </summary>
		private string _text= "";
		/// <summary>
		/// Text of button
		/// </summary>
		[Browsable(true), Description(""),
		DefaultValue(""), Category("RALVIRA")]
		public string Text
		{
			get { return _text; }
			set{ _text = value; }
		}
		private string _tooltip= "";
		/// <summary>
		/// Tooltip text of button
		/// </summary>
		[Description(""),Category("RALVIRA"),
		Browsable(true), DefaultValue("")]
		public string Tooltip
		{
			get { return _tooltip; }
			set { _tooltip = value; }
		}
		/// <summary>
		/// Visible and Enabled both start true, which matches DefaultValue(true) on each.
		/// </summary>
		private bool _visible = true;
		/// <summary>
		/// Is button visible
		/// </summary>
		 [Browsable(true), Category("RALVIRA"),
		 Description(""),	DefaultValue(true)]
		 public bool Visible
		{
			 get { return _visible; }
			set { _visible = value; }
		}
		private bool _enabled= true;
		/// <summary>
		/// Is button enabled
		/// </summary>
		[Description(""), Category("RALVIRA"),
		DefaultValue(true), Browsable(true)]
		public bool Enabled
		{
			get { return _enabled; }
			set { _enabled = value; }
		}
		/// <summary>
		/// Keys.None means no shortcut is bound, which matches the default attribute.
		/// </summary>
		private Keys _shortcutkeys = Keys.None;
		/// <summary>
		/// Short keys bound to this button
		/// </summary>
		[DefaultValue(Keys.None),
		Browsable(true), Description(""), Category("RALVIRA")]
		public Keys ShortcutKeys
		{
			get
			{
				return _shortcutkeys;
			}
			set{
				_shortcutkeys = value;
			}
		}
		#endregion
	}//ToolbarButtonProperties
}//ControlLibrary
