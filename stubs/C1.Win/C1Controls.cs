// Stand-in for ComponentOne's C1Chart and C1FlexGrid controls, which this machine has no copy of:
// plain Windows Forms controls with only the members PrivoRo's code calls (the designer's
// properties, and the axes, labels, series and grid columns whose texts SubCtlMuteSet reads and
// sets from the language file). They keep what they are given and draw nothing of their own.
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace C1.Win.C1Chart
{
    public class C1Chart : Control, ISupportInitialize
    {
        /// <summary>The chart's saved layout, kept as the designer sets it.</summary>
        public string PropBag { get; set; }
        public Area ChartArea { get; } = new Area();
        public Legend Legend { get; } = new Legend();
        public ChartGroups ChartGroups { get; } = new ChartGroups();
        public ChartLabels ChartLabels { get; } = new ChartLabels();

        public void BeginInit()
        {
        }

        public void EndInit()
        {
        }
    }

    public class Area
    {
        public Axis AxisX { get; } = new Axis();
        public Axis AxisY { get; } = new Axis();
    }

    public class Axis
    {
        public Font Font { get; set; }
        public List<ValueLabel> ValueLabels { get; } = new List<ValueLabel>();
    }

    public class ValueLabel
    {
        public string Text { get; set; }
    }

    public class Style
    {
        public Font Font { get; set; }
    }

    public class Legend
    {
        public Style Style { get; } = new Style();
    }

    public class ChartLabels
    {
        public Style DefaultLabelStyle { get; } = new Style();
    }

    public class ChartGroups
    {
        public List<ChartGroup> ChartGroupsCollection { get; } = new List<ChartGroup>();
    }

    public class ChartGroup
    {
        public ChartData ChartData { get; } = new ChartData();
    }

    public class ChartData
    {
        public List<ChartDataSeries> SeriesList { get; } = new List<ChartDataSeries>();
    }

    public class ChartDataSeries
    {
        public string Label { get; set; }
    }
}

namespace C1.Win.C1FlexGrid
{
    public class C1FlexGrid : Control
    {
        public List<Column> Cols { get; } = new List<Column>();
    }

    public class Column
    {
        public string Caption { get; set; }
    }
}
