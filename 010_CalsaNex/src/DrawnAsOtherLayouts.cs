/*
 * Layouts whose drawing is another layout's. On the centre column a Left form is the mirror image
 * of its family's Right form (and DownRight of DownLeft), since MidCell is half the cell width; the
 * mirror is a render transform about the cell's centre, so the layout and the tube bindings are
 * the original's. A multi-position or SSV cell holds its component between inlet and outlet, off
 * the manifold, as Iso draws it, and a channel continuation is a plain spool.
 */
using System.Windows;
using System.Windows.Controls;
using System.Windows.Media;

namespace CalsaNex
{
    public class TBotLeft : TBotRight
    {
        public TBotLeft()
        {
            RenderTransformOrigin = new Point(0.5, 0.5);
            RenderTransform = new ScaleTransform(-1, 1);
        }
    }

    public class BowBotLeft : BowBotRight
    {
        public BowBotLeft()
        {
            RenderTransformOrigin = new Point(0.5, 0.5);
            RenderTransform = new ScaleTransform(-1, 1);
        }
    }

    public class UpLeft : UpRight
    {
        public UpLeft()
        {
            RenderTransformOrigin = new Point(0.5, 0.5);
            RenderTransform = new ScaleTransform(-1, 1);
        }
    }

    public class DownRight : DownLeft
    {
        public DownRight()
        {
            RenderTransformOrigin = new Point(0.5, 0.5);
            RenderTransform = new ScaleTransform(-1, 1);
        }
    }

    public class ThruLeft : ThruRight
    {
        public ThruLeft()
        {
            RenderTransformOrigin = new Point(0.5, 0.5);
            RenderTransform = new ScaleTransform(-1, 1);
        }
    }

    public class EndLeft : EndRight
    {
        public EndLeft()
        {
            RenderTransformOrigin = new Point(0.5, 0.5);
            RenderTransform = new ScaleTransform(-1, 1);
        }
    }

    public class MultiPosition : Iso
    {
    }

    public class SSV : Iso
    {
    }

    public class ChannelContinuation : Spool
    {
    }
}
