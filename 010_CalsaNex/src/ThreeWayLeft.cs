/*
 * A grid cell in which a manifold line joins a vertical line split into an inlet part and an
 * outlet part. The vertical line runs at MidCell across: the upper tube (InletFlowSource) stops
 * and the lower tube (OutletFlowSource) starts HalfIOTubeGap either side of MidCell down, which
 * leaves a gap. The manifold path, all coloured from ManifoldFlowSource, enters from the left edge
 * at ManTubeCenter height. At TTubeCenter a LeftUp elbow turns it up through tjump, a DownLeft
 * elbow turns it back left at MidCell height, and rightPipe carries it to the vertical line's gap.
 * Every piece is placed only by margins, and elbows are added last so they draw over overlapping
 * tube ends.
 */
using System.Windows;
using System.Windows.Controls;

namespace CalsaNex
{
    public class ThreeWayLeft : Grid
    {
        public ThreeWayLeft()
        {
            //Tubes
            Tube upperPipe = new Tube(Orientation.Vertical, "InletFlowSource");
            // The bottom margin MidCell + HalfIOTubeGap ends this tube HalfIOTubeGap above
            // MidCell, if the cell height is 2*MidCell.
            upperPipe.Margin = new Thickness(App.Shared.MidCell - App.Shared.HalfTubeWidth,
                                          0,
                                          App.Shared.MidCell - App.Shared.HalfTubeWidth,
                                          App.Shared.MidCell + App.Shared.HalfIOTubeGap);

            Tube lowerPipe = new Tube(Orientation.Vertical, "OutletFlowSource");
            // The top margin starts this tube HalfIOTubeGap below MidCell. Together with upperPipe
            // this leaves a 2*HalfIOTubeGap gap where rightPipe arrives.
            lowerPipe.Margin = new Thickness(App.Shared.MidCell - App.Shared.HalfTubeWidth,
                                          App.Shared.MidCell + App.Shared.HalfIOTubeGap,
                                          App.Shared.MidCell - App.Shared.HalfTubeWidth,
                                          0);

            Tube rightPipe = new Tube(Orientation.Horizontal, "ManifoldFlowSource");
            // The tube starts Overlap inside the vertical line's right edge and ends Overlap past
            // elbow1's left edge. For example, with TTubeCenter 80, HalfTubeWidth 5 and Overlap 1,
            // it ends at x 76 while elbow1 spans 75 to 85.
            rightPipe.Margin = new Thickness(App.Shared.MidCell + App.Shared.HalfTubeWidth - App.Shared.Overlap,
                                          App.Shared.MidCell - App.Shared.HalfTubeWidth,
                                          App.Shared.CellWidth - App.Shared.TTubeCenter + App.Shared.HalfTubeWidth - App.Shared.Overlap,
                                          App.Shared.MidCell - App.Shared.HalfTubeWidth);
            Tube tjump = new Tube(Orientation.Vertical, "ManifoldFlowSource");
            // This runs from Overlap above elbow1's bottom edge to Overlap below elbow2's top
            // edge. Its height is ManTubeCenter - MidCell - 2*HalfTubeWidth + 2*Overlap, so it
            // only appears when ManTubeCenter lies far enough below MidCell.
            tjump.Margin = new Thickness(App.Shared.TTubeCenter - App.Shared.HalfTubeWidth,
                                          App.Shared.MidCell + App.Shared.HalfTubeWidth - App.Shared.Overlap,
                                          App.Shared.CellWidth - App.Shared.TTubeCenter - App.Shared.HalfTubeWidth,
                                          App.Shared.CellHeight - App.Shared.ManTubeCenter + App.Shared.HalfTubeWidth - App.Shared.Overlap);

            Tube manifoldpipe = new Tube(Orientation.Horizontal, "ManifoldFlowSource");
            // This runs from the left edge to Overlap past elbow2's left edge, in a band centred
            // on ManTubeCenter.
            manifoldpipe.Margin = new Thickness(0,
                                          App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth,
                                          App.Shared.CellWidth - App.Shared.TTubeCenter + App.Shared.HalfTubeWidth - App.Shared.Overlap,
                                          App.Shared.CellHeight - App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth);

            //Elbows
            Elbow elbow1 = new Elbow(ElbowRotationEnum.DownLeft, "ManifoldFlowSource");
            // A DownLeft elbow at (TTubeCenter, MidCell) joins rightPipe, coming from the left, to
            // tjump, going down.
            elbow1.Margin = new Thickness(App.Shared.TTubeCenter - App.Shared.HalfTubeWidth,
                                          App.Shared.MidCell - App.Shared.HalfTubeWidth,
                                          App.Shared.CellWidth - App.Shared.TTubeCenter - App.Shared.HalfTubeWidth,
                                          App.Shared.MidCell - App.Shared.HalfTubeWidth);

            Elbow elbow2 = new Elbow(ElbowRotationEnum.LeftUp, "ManifoldFlowSource");
            // A LeftUp elbow at (TTubeCenter, ManTubeCenter) joins manifoldpipe, coming from the
            // left, to tjump, going up.
            elbow2.Margin = new Thickness(App.Shared.TTubeCenter - App.Shared.HalfTubeWidth,
                                          App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth,
                                          App.Shared.CellWidth - App.Shared.TTubeCenter - App.Shared.HalfTubeWidth,
                                          App.Shared.CellHeight - App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth);

            // The manifold tube is drawn first, at the bottom, and the two elbows last, so they
            // cover the ends of the tubes that overlap them.
            Children.Add(manifoldpipe);
            Children.Add(upperPipe);
            Children.Add(lowerPipe);
            Children.Add(rightPipe);
            Children.Add(tjump);
            Children.Add(elbow1);
            Children.Add(elbow2);
        }
    }
}
