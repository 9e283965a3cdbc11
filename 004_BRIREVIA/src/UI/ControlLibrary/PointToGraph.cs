using System.Drawing;

namespace BRIREVIA.UI.ControlLibrary
{
	/// <summary>
	/// Convert XY value to graph pixel
	/// </summary>
	public class PointToGraph
	{
		#region Patameters
		Rectangle _rect;
		float _valueAxisMin;
		float _valueAxisMax;
		float _argAxisMin;
		float _argAxisMax;
		#endregion
		/// <summary>
		/// Constructor
		/// </summary>
		/// <param name="graphRectangle">graph position rectangle</param>
		/// <param name="ValueAxisMinimum">valid minimum of Value axis</param>
		/// <param name="ValueAxisMaximum">valid maximum of Value axis</param>
		/// <param name="ArgumentAxisMinimum">valid minimum of Argument axis</param>
		/// <param name="ArgumentAxisMaximum">valid maximum of Argument axis</param>
		public PointToGraph(Rectangle graphRectangle, float ValueAxisMinimum, 
			float ValueAxisMaximum, float ArgumentAxisMinimum, float ArgumentAxisMaximum)
		{
			this._rect = graphRectangle;
			this._valueAxisMax = ValueAxisMaximum;
			this._valueAxisMin = ValueAxisMinimum;
			this._argAxisMax = ArgumentAxisMaximum;
			this._argAxisMin = ArgumentAxisMinimum;
		}

		//Scale
		private float ValueScale
		{
			get
			{
				// Pixels per value unit. Equal min and max divide by zero and give Infinity or
				// NaN, not an exception. Example: height 200 and range 0..50 give 4.
				return _rect.Height/(_valueAxisMax - _valueAxisMin);
			}
		}
		private float ArgumentScale
		{
			get
			{
				// Pixels per argument unit. Example: width 300 and range 10..40 give 10.
				return _rect.Width/(_argAxisMax - _argAxisMin);
			}
		}

		private Point Origin
		{
			get
			{
				// The origin is the bottom-left corner, because screen Y grows downward.
				return new Point(_rect.Left, _rect.Bottom);
			}
		}

		/// <summary>
		/// Convert X value to X pixel
		/// </summary>
		/// <param name="pointX">X value</param>
		/// <returns>X pixel</returns>
		public float X(float pointX)
		{
			// Example: with left 20, a value of 25 in 10..40 at a scale of 10 gives 20 + 15*10 =
			// 170.
			return Origin.X + (pointX - _argAxisMin)*ArgumentScale;
		}

		/// <summary>
		/// Convert Y value to Y pixel
		/// </summary>
		/// <param name="pointY">Y value</param>
		/// <returns>Y pixel</returns>
		public float Y(float pointY)
		{
			// Subtracting flips the axis so larger values plot higher. Example: bottom 220, a
			// value of 5 at a scale of 4 gives 220 - 20 = 200.
			return Origin.Y - (pointY - _valueAxisMin)*ValueScale;
		}
	}//PointToGraph
}//ControlLibrary
