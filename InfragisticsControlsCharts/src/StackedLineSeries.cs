using System;

namespace Infragistics.Controls.Charts
{
	internal class StackedLineSeries : HorizontalStackedSeriesBase
	{
		#region Object Creation

		internal override Infragistics.Win.DataVisualization.Series CreateExternalObject()
		{
			return new Infragistics.Win.DataVisualization.StackedLineSeries(this);
		}

		#endregion
		#region Constructor

		/// <summary>
		/// Initializes a new instance of the <see cref="StackedLineSeries"/> class.
		/// </summary>
		public StackedLineSeries()
		{
			this.DefaultStyleKey = typeof(StackedLineSeries);
		}

		#endregion // Constructor

		#region Exposed Methods
		[Infragistics.Portable.Runtime.JAVASuppressWidgetMember]
		/// <summary>
		/// Invoked whenever application code or internal processes (such as a rebuilding layout pass) call ApplyTemplate. In simplest terms, this means the method is called just before a UI element displays in an application.
		/// </summary>
		public override void OnApplyTemplate()
		{
			base.OnApplyTemplate();

			// The series is redrawn once the template parts exist, since anything drawn before the
			// template was applied has no visual tree to land in.
			this.RenderSeries(false);
		}
		#endregion

		#region Base Class Overrides

        #region GetRange

        protected internal override AxisRange GetRange(Axis axis)
        {
            // With no items source there is nothing to measure, so neither axis gets a range.
            if (ItemsSource == null)
                return null;

            if (axis == XAxis)
            {
                // Category positions are indexed from zero, so one item gives a range of 0 to 0
                // and an empty source gives 0 to -1.
                return new AxisRange(0, FastItemsSource.Count - 1);
            }
            else if (axis == YAxis)
            {
                // Minimum and Maximum are read straight after this call, so the data must be
                // prepared first or a stale range would be reported.
                PrepareData();
                return new AxisRange(this.Minimum, this.Maximum);
            }

            return null;
        }
        #endregion //EndGetRange

		#region PreferredCategoryMode

		internal override CategoryMode PreferredCategoryMode(CategoryAxisBase axis)
		{
			return CategoryMode.Mode0;
		}

		#endregion //PreferredCategoryMode

		#endregion // Base Class Overrides
	}
}
