using System.Windows.Forms;
using System.Drawing;
using System;
using System.ComponentModel;

/// <summary>
/// Label that fills a bar of BarColor behind its text, its width set by Value as a percentage of
/// the client area.
/// </summary>
public class LabelWithBar : Label
{
    int mVal;
    Color mbarColor;
    int mbarHeight;

    public LabelWithBar()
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
        // Value is clamped to 0..100, so percent lies in 0..1; Value 40 gives 0.4.
        decimal percent = (decimal)(mVal / 100.0);
        sb = new SolidBrush(BarColor);
        
        Rectangle r = ClientRectangle;
        heightToUse = mbarHeight;

        // Scales the client width; with a 200 pixel label and Value 40 the bar is 80 pixels wide.
        r.Width = Convert.ToInt32(r.Width * percent);
        // A BarHeight of 0 means the bar fills the whole client height.
        if (heightToUse == 0)
        {
            heightToUse = r.Height;
        }
        // Centres the bar vertically; a 20 pixel label with BarHeight 8 gives Y = 6.
        r.Y = Convert.ToInt32(Math.Round((r.Height - heightToUse) / 2.0));
        r.Height = heightToUse;
        
        grfx.FillRectangle(sb, r);
        sb.Dispose();
        // The base paint runs after the fill so the text is drawn on top of the bar.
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
        }
    this.Invalidate();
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
        // Heights outside 0..Size.Height fall back to the full height, measured when set, not on
        // later resizes.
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
