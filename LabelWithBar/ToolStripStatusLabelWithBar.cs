/*
 * Draws a status strip label with a coloured bar behind its text, as wide as Value percent of the
 * item's width. OnPaint fills the bar first and then lets the base class draw the text over it.
 * Each property setter stores its value, clamping Value and BarHeight, and calls Invalidate so the
 * bar is redrawn.
 */
using System.Windows.Forms;
using System.Windows.Forms.Design;
using System.Drawing;
using System;
using System.ComponentModel;

/// <summary>
/// Lists this item among those the designer offers for a StatusStrip.
/// </summary>
[DesignerCategory("code"), ToolStripItemDesignerAvailability(ToolStripItemDesignerAvailability.StatusStrip)]
public class ToolStripStatusLabelWithBar : ToolStripStatusLabel
{
    int mVal;
    Color mbarColor;
    int mbarHeight;

    public ToolStripStatusLabelWithBar()
    {
        //sets the default value for these items    
        mVal = 0;
        mbarColor = Color.Blue;
        mbarHeight = 0;
    }

    protected override void OnPaint(PaintEventArgs e)
    {
        Graphics grfx = e.Graphics;
        SolidBrush sb;
        int heightToUse;
        decimal percent = (decimal)(mVal / 100.0);
        sb = new SolidBrush(BarColor);

        Rectangle r = new Rectangle(Point.Empty, Size);
        // With a 150 pixel label and Value 50 the bar is 75 pixels wide.
        r.Width = Convert.ToInt32(r.Width * percent);
        heightToUse = mbarHeight;
        // A BarHeight of 0 makes the bar fill the item's full height.
        if (heightToUse == 0)
        {
            heightToUse = r.Height;
        }
        // Centres the bar; a 22 pixel label with BarHeight 10 gives Y = 6.
        r.Y = Convert.ToInt32(Math.Round((r.Height - heightToUse) / 2.0));
        r.Height = heightToUse;
        
        grfx.FillRectangle(sb, r);
        sb.Dispose();
        // Runs after the fill so the text is drawn on top of the bar.
        base.OnPaint(e);
    }

    [DefaultValue(0)]
    public int Value
    {
        get
        {
            return mVal;
        }
set
    {
        // Out-of-range values are clamped, so 150 is stored as 100 and -5 as 0.
        if (value < 0)
{
    mVal = 0;
}
else if (value > 100)
{
    mVal = 100;
}
else
    {
        mVal = value;
    }this.Invalidate();
}
    }

    [DefaultValue(typeof(Color), "Blue")]
    public Color BarColor
    {
        get
        {
            return mbarColor;
        }
set
    {
        mbarColor = value;    
    this.Invalidate();
}
    }

    [DefaultValue(0)]
    public int BarHeight
    {
        get
        {
            return mbarHeight;
        }
set
    {
        // A height above the item's current height, or below zero, is stored as that height, so 30
        // on a 22 pixel item becomes 22.
        if (value > (Size.Height) || value < 0)
        {
            mbarHeight = Size.Height;
        }
        else
        {
            mbarHeight = value;
        }
    this.Invalidate();
}
    }
}
