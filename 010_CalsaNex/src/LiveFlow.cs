/*
 * Traces how far each flow source reaches on a schematic grid and answers whether a route may pass
 * from one cell into the next. CalculateFlow collects the source cells into Inlets and walks each
 * one depth-first through Branch. For each cell, Branch asks SetCell which sections and exits the
 * side it entered from can reach, stamps the source onto those sections and recurses into
 * neighbours. The per-kind tables are shared with the static CanGoDirection check, which reads
 * them without marking anything. The section marks on the cells are the only state shared between
 * walks: the first source to claim a section keeps it.
 */
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;
using CalsaNexInterfaces;

namespace CalsaNex
{
    /// <summary>
    /// Derives from DependencyObject, so the grid and the inlet list are dependency properties.
    /// Like any DependencyObject, an instance belongs to the thread that created it, and its flow
    /// pass must run on that thread.
    /// </summary>
    public class LiveFlow : DependencyObject
    {
        /// <summary>
        /// Registered with a null default value and a change callback. The constructor gives every
        /// instance its own collection, so instances never share a default list.
        /// </summary>
        public static readonly DependencyProperty InletsProperty =
            DependencyProperty.Register("Inlets", typeof(ObservableCollection<SchematicCell>), typeof(LiveFlow), new PropertyMetadata(InletsPropertyChanged));

        /// <summary>
        /// Rebuilt from the grid on every CalculateFlow call. Its order is the order in which
        /// sources are walked, so it decides which source claims a shared section first.
        /// </summary>
        public ObservableCollection<SchematicCell> Inlets
        {
            get { return (ObservableCollection<SchematicCell>)GetValue(InletsProperty); }
            set { SetValue(InletsProperty, value); }
        }

        private static void InletsPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            
        }

        /// <summary>
        /// Default is null. It must be set, either by the constructor or later, before
        /// CalculateFlow runs, because the pass reads the grid's cells directly.
        /// </summary>
        public static readonly DependencyProperty SchemGridProperty =
            DependencyProperty.Register("SchemGrid", typeof(SchematicGrid), typeof(LiveFlow), new PropertyMetadata(null, SchemGridPropertyChanged));

        /// <summary>
        /// The grid whose cells are scanned for sources and whose cells receive the flow-source
        /// marks.
        /// </summary>
        public SchematicGrid SchemGrid
        {
            get { return (SchematicGrid)GetValue(SchemGridProperty); }
            set { SetValue(SchemGridProperty, value); }
        }

        private static void SchemGridPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            
        }
        
        /// <summary>
        /// Creates the collection before any pass runs, because FindFlowSources clears and refills
        /// Inlets rather than replacing it, and so needs an existing instance.
        /// </summary>
        public LiveFlow(SchematicGrid grid)
        {
            Inlets = new ObservableCollection<SchematicCell>();
            SchemGrid = grid;
        }

        /// <summary>
        /// Rebuilds Inlets so that it holds exactly the cells flagged IsFlowSource at the time of
        /// the call, in the order the grid enumerates them.
        /// </summary>
        private void FindFlowSources()
        {
            // Without the clear, a cell that stopped being a source would still be walked, and
            // each remaining source would appear twice.
            Inlets.Clear();
            // Deferred query: it is evaluated while the loop below runs. Its result is copied into
            // the observable collection, so anything bound to Inlets sees one Add per source.
            var flowSources = SchemGrid.SchematicCells.Where(c => c.IsFlowSource);
            foreach (var schematicCell in flowSources)
            {
                Inlets.Add(schematicCell);
            }
        }


        /// <summary>
        /// Runs one full flow pass: it resets the marks, finds the sources, and walks every source
        /// from its own cell. Afterwards, each reached section holds the first source that reached
        /// it, and sources that collided are flagged IsMixing.
        /// </summary>
        public void CalculateFlow()
        {
            // Branch treats any section that already holds a source as already reached. Stale
            // marks from an earlier pass would therefore stop branches early and raise false
            // mixing, so the grid's sources are cleared before anything is walked.
            SchemGrid.ClearFlowSources();
            FindFlowSources();
            // Sources are walked one after another, not in parallel. Suppose inlets A and B can
            // both reach a manifold section. A is walked first and claims the section. B then
            // finds it taken, stops there, and both A and B are flagged IsMixing.
            foreach (var inletCell in Inlets)
            {
                // The source cell is its own original source, and Side.None stands for "not
                // entered from a neighbour". In the tables below, only the SIV kinds respond to a
                // None entrance.
                Branch(inletCell, inletCell, Side.None);
            }
        }


        /// <summary>
        /// Handles one cell on one source's walk. SetCell fills six lists with the sections and
        /// exits reachable from the entry side. The reachable sections are stamped with the source.
        /// If every stamped section was free, the walk recurses into the neighbour behind each
        /// chosen exit, entering it from the facing side. Open lists apply whatever the cell's
        /// state. For a control component, the on lists apply when Open is true and the off lists
        /// when Open is false. For any other cell, both the on and off lists apply.
        /// </summary>
        private void Branch(SchematicCell cell, SchematicCell originalFlowSource, Side entrance)
        {
            // An exit past the grid's edge has no neighbour (GetAdjacentCell gives null), so the
            // walk ends there.
            if (cell == null)
            {
                return;
            }

            // "open" lists hold sections and exits reached whatever the cell's state. "on" and
            // "off" lists hold those reached only in the matching state. An entrance the cell's
            // table does not handle leaves all six empty, which ends the walk here.
            var openSections = new List<Section>();
            var onSections = new List<Section>();
            var offSections = new List<Section>();
            var openExits = new List<Side>();
            var onExits = new List<Side>();
            var offExits = new List<Side>();

            // Starts true and can only be turned false, by SetFlowSourceAndContinue finding a
            // section that already has a source. Once false, it stays false for the rest of this
            // cell.
            var shouldContinue = true;

            // CELL FACTS
            SetCell(cell, entrance, openSections, onSections, offSections, openExits, onExits, offExits);


            // CELL SECTIONS
            SetSections(cell, openSections, originalFlowSource, ref shouldContinue);
            // A control component follows only its current state. Example: a MultiPositionFunc
            // cell entered from Top, with common port Inlet and control port Outlet. When Open, it
            // stamps Inlet and Component (open) plus Outlet (on) and leaves by Bottom. When
            // closed, it stamps Manifold and leaves Left and Right.
            if (cell.IsControlComponent)
            {
                if (cell.Open)
                {
                    SetSections(cell, onSections, originalFlowSource, ref shouldContinue);
                }
                else
                {
                    SetSections(cell, offSections, originalFlowSource, ref shouldContinue);
                }
            }
            else
            {
                // A cell that is not a control component behaves as if both states held at once.
                // Both its on and off sections are stamped, and both sets of exits are followed
                // below.
                SetSections(cell, onSections, originalFlowSource, ref shouldContinue);
                SetSections(cell, offSections, originalFlowSource, ref shouldContinue);
            }
            
            // This check is what ends walks around loops. Every section is still stamped before
            // the check, but reaching any already-marked section, even one marked by the same
            // source, stops this cell from spreading further. Without it, interlinked passthroughs
            // would recurse forever.
            if (!shouldContinue)
            {
                return;
            }

            // OPEN EXITS
            foreach (var exit in openExits)
            {
                // Open exits are followed before the state-dependent ones. Each exit is walked to
                // its end before the next one starts, so an earlier exit can claim sections that a
                // later exit would reach.
                var adjacentCell = GetAdjacentCell(cell, exit);
                // The neighbour is entered from the side facing this cell. For example, leaving by
                // Right enters the next cell from Left, and leaving by SSVLoopLeft enters the left
                // neighbour as SSVLoopRight.
                Branch(adjacentCell, originalFlowSource, OppositeSide(exit));   
            }

            // CONTINUE
            if(cell.IsControlComponent)
            {
                // ONLY FOLLOW ONE PATH
                if (cell.Open)
                {
                    // Open state: only the exits that need the on state are followed. Off exits
                    // are ignored, matching the off sections that were not stamped above.
                    foreach (var onExit in onExits)
                    {
                        var adjacentCell = GetAdjacentCell(cell, onExit);
                        Branch(adjacentCell, originalFlowSource, OppositeSide(onExit));
                    }
                }
                else
                {
                    // Closed state: only the off exits are followed. This mirrors the off-only
                    // stamping done above.
                    foreach (var offExit in offExits)
                    {
                        var adjacentCell = GetAdjacentCell(cell, offExit);
                        Branch(adjacentCell, originalFlowSource, OppositeSide(offExit));
                    }
                }
            }
            else
            {
                // FOLLOW BOTH PATHS
                
                foreach (var onExit in onExits)
                {
                    // Both on and off exits are followed because a non-control cell has no state
                    // to choose between them.
                    var adjacentCell = GetAdjacentCell(cell, onExit);
                    Branch(adjacentCell, originalFlowSource, OppositeSide(onExit));
                }

                foreach (var offExit in offExits)
                {
                    var adjacentCell = GetAdjacentCell(cell, offExit);
                    Branch(adjacentCell, originalFlowSource, OppositeSide(offExit));
                }
            }
            
            


         
        }

        /// <summary>
        /// Stamps the source onto each section kind present in the list, in a fixed order: Inlet,
        /// Outlet, Manifold, Inline, Component. Each kind is checked with Contains, so a kind
        /// listed twice is handled once. All present kinds are stamped even after shouldContinue
        /// has turned false.
        /// </summary>
        private void SetSections(SchematicCell cell, List<Section> sectionList, SchematicCell originalFlowSource, ref bool shouldContinue)
        {
            // Each section kind has its own dependency property on the cell, so the five checks
            // pass the matching property to the shared helper.
            if (sectionList.Contains(Section.Inlet))
            {
                SetFlowSourceAndContinue(cell, SchematicCell.InletFlowSourceProperty, originalFlowSource, ref shouldContinue);
            }

            if (sectionList.Contains(Section.Outlet))
            {
                SetFlowSourceAndContinue(cell, SchematicCell.OutletFlowSourceProperty, originalFlowSource, ref shouldContinue);
            }

            if (sectionList.Contains(Section.Manifold))
            {
                SetFlowSourceAndContinue(cell, SchematicCell.ManifoldFlowSourceProperty, originalFlowSource, ref shouldContinue);
            }

            if (sectionList.Contains(Section.Inline))
            {
                SetFlowSourceAndContinue(cell, SchematicCell.InlineFlowSourceProperty, originalFlowSource, ref shouldContinue);
            }

            if (sectionList.Contains(Section.Component))
            {
                SetFlowSourceAndContinue(cell, SchematicCell.ComponentFlowSourceProperty, originalFlowSource, ref shouldContinue);
            }
        }


        /// <summary>
        /// Claims one section of a cell for a source. If the section is free, the source is written
        /// into it. If it is taken, the walk is told to stop, and a different owner is recorded as
        /// mixing. The first owner is never replaced, so a section's mark always names the earliest
        /// source to reach it in this pass.
        /// </summary>
        private void SetFlowSourceAndContinue(SchematicCell cell, DependencyProperty flowSourceProperty, SchematicCell originalFlowSource, ref bool shouldContinue)
        {
            // A value that is not a SchematicCell reads as null and is treated as a free section.
            var foundDepObject = cell.GetValue(flowSourceProperty) as SchematicCell;
            if (foundDepObject != null)
            {
                // This triggers even when the existing owner is the same source, which is how a
                // source's walk ends when it loops back onto itself.
                shouldContinue = false;
                // Suppose the Outlet of cell X holds source A and source B now arrives there. The
                // Outlet keeps A, both A and B become IsMixing, and B's walk stops at X.
                if (!Equals(foundDepObject, originalFlowSource))
                {
                    foundDepObject.IsMixing = true;
                    originalFlowSource.IsMixing = true;
                }
            }
            else
            {
                // First arrival wins: the section records this source, and the walk may continue
                // through the cell.
                cell.SetValue(flowSourceProperty, originalFlowSource);
            }
        }


        /// <summary>
        /// Routes a cell to the table that fits its kind. Two kinds are indirect: multi-position
        /// and SSV cells are first resolved into a concrete functionality, and that result is
        /// looked up. Every other cell is looked up by its own Functionality value. The cell's
        /// inline flags and port settings are passed along for the multi-position and plain tables
        /// only.
        /// </summary>
        private static void SetCell(SchematicCell cell, Side entrance, List<Section> openSections, List<Section> onSections, List<Section> offSections, List<Side> openExits, List<Side> onExits, List<Side> offExits)
        {
            // The cell's own Functionality only says it is multi-position. The concrete
            // multi-position layout comes from UtilityFunctions and is then read through the
            // shared table, using the cell's CommonPort and ControlPort.
            if (cell.Functionality == Schem.MultiPositionFunctionality)
            {
                var schem = UtilityFunctions.GetMultiPositionFunctionality(cell);
                SetCellFromFunctionality(schem, cell.IsInlineStart, cell.IsInlineEnd, cell.IsInlineThru, cell.CommonPort, cell.ControlPort, 
                    entrance, openSections, onSections, offSections, openExits, onExits, offExits);
            }
            else if (cell.Functionality == Schem.SSVFunctionality)
            {
                // SSV cells use a separate enum and table. That table takes no inline flags or
                // ports, so the inline rewriting below never applies to them.
                var ssvFunc = UtilityFunctions.GetSSVFunctionality(cell);
                SetCellFromSSVFunctionality(ssvFunc, entrance, openSections, onSections,
                    offSections, openExits, onExits, offExits);
            }
            else
            {
                // Every other kind is looked up by its own value. Kinds the table does not list
                // add nothing.
                SetCellFromFunctionality(cell.Functionality, cell.IsInlineStart, cell.IsInlineEnd, cell.IsInlineThru, cell.CommonPort, cell.ControlPort, 
                    entrance, openSections, onSections, offSections, openExits, onExits, offExits);

            }
        }

        /// <summary>
        /// For one cell kind and one entry side, this appends the reachable sections and exits to
        /// the caller's lists. It only appends, never clears, so a caller can run it twice (as
        /// CanGoDirection does) and get the combined result. An entry side that a case does not
        /// test adds nothing. After the table lookup, the inline flags may rewrite side exits or
        /// add an inline path.
        /// </summary>
        private static void SetCellFromFunctionality(Schem functionality, bool isInlineStart, bool isInlineEnd, bool isInlineThru, Port commonPort, Port controlPort, Side entrance, List<Section> openSections, List<Section> onSections, List<Section> offSections, List<Side> openExits, List<Side> onExits, List<Side> offExits)
        {
            // The switch has no default branch, so any functionality not listed leaves all six
            // lists untouched.
            switch (functionality)
            {
                #region IV 3W2P

                // Links the Top and Left sides only through the on state. Entering at Top reaches
                // Inlet and Component freely, and Outlet plus the Left exit only when on. Entering
                // at Left reaches Outlet freely, and Inlet, Component and the Top exit only when
                // on.
                case Schem.IV3W2PNOnlyFunc:
                    {
                        if (entrance == Side.Top)
                        {
                            openSections.Add(Section.Inlet);
                            openSections.Add(Section.Component);
                            onSections.Add(Section.Outlet);
                            onExits.Add(Side.Left);
                        }
                        else if (entrance == Side.Left)
                        {
                            openSections.Add(Section.Outlet);
                            onSections.Add(Section.Inlet);
                            onSections.Add(Section.Component);
                            onExits.Add(Side.Top);
                        }
                    }
                    break;

                // Same as the previous case, with Right in place of Left.
                case Schem.IV3W2PNCOnlyFunc:
                    {
                        if (entrance == Side.Top)
                        {
                            openSections.Add(Section.Inlet);
                            openSections.Add(Section.Component);
                            onSections.Add(Section.Outlet);
                            onExits.Add(Side.Right);
                        }
                        else if (entrance == Side.Right)
                        {
                            openSections.Add(Section.Outlet);
                            onSections.Add(Section.Inlet);
                            onSections.Add(Section.Component);
                            onExits.Add(Side.Top);
                        }
                    }
                    break;

                // Both side versions combined. Entering at Top can leave by either side when on.
                // Entering from a side also passes straight through to the opposite side whatever
                // the state.
                case Schem.IV3W2PFunc:
                    {
                        if (entrance == Side.Top)
                        {
                            openSections.Add(Section.Inlet);
                            openSections.Add(Section.Component);
                            onSections.Add(Section.Outlet);
                            onExits.Add(Side.Left);
                            onExits.Add(Side.Right);
                        }
                        else if (entrance == Side.Left || entrance == Side.Right)
                        {
                            openSections.Add(Section.Outlet);
                            onSections.Add(Section.Inlet);
                            onSections.Add(Section.Component);
                            // Example: entering from Left gives openExits [Right] and onExits
                            // [Top], so the side-to-side run is never blocked by the on/off state.
                            openExits.Add(OppositeSide(entrance));
                            onExits.Add(Side.Top);
                        }
                    }
                    break;
                #endregion
                #region IV PB 3W2P
                // Bottom and Left are linked through the on state. Entering at Bottom reaches
                // Outlet freely and Inlet and Component when on. Entering at Left is the reverse.
                case Schem.IVPBDABOnlyFunc:
                    {
                        if (entrance == Side.Bottom)
                        {
                            openSections.Add(Section.Outlet);
                            onSections.Add(Section.Inlet);
                            onSections.Add(Section.Component);
                            onExits.Add(Side.Left);
                        }
                        else if (entrance == Side.Left)
                        {
                            openSections.Add(Section.Inlet);
                            openSections.Add(Section.Component);
                            onSections.Add(Section.Outlet);
                            onExits.Add(Side.Bottom);
                        }
                    }

                    break;
                // Same as the previous case, with Right in place of Left.
                case Schem.IVPBABDOnlyFunc:
                    {
                        if (entrance == Side.Bottom)
                        {
                            openSections.Add(Section.Outlet);
                            onSections.Add(Section.Inlet);
                            onSections.Add(Section.Component);
                            onExits.Add(Side.Right);
                        }
                        else if (entrance == Side.Right)
                        {
                            openSections.Add(Section.Inlet);
                            openSections.Add(Section.Component);
                            onSections.Add(Section.Outlet);
                            onExits.Add(Side.Bottom);
                        }
                    }

                    break;
                // Bottom with both sides. Entering from a side passes freely to the opposite side
                // and reaches Bottom only when on.
                case Schem.IVPBFunc:
                    {
                        if (entrance == Side.Bottom)
                        {
                            openSections.Add(Section.Outlet);
                            onSections.Add(Section.Inlet);
                            onSections.Add(Section.Component);
                            onExits.Add(Side.Right);
                            onExits.Add(Side.Left);
                        }
                        else if (entrance == Side.Right || entrance == Side.Left)
                        {
                            openSections.Add(Section.Inlet);
                            openSections.Add(Section.Component);
                            onSections.Add(Section.Outlet);
                            openExits.Add(OppositeSide(entrance));
                            onExits.Add(Side.Bottom);
                        }
                    }

                    break;
                #endregion
                #region IV PH 2W2P

                // A passthrough with no state. Bottom and Left connect freely through the Inlet
                // section.
                case Schem.IVPHBDOnlyFunc:
                    {
                        if (entrance == Side.Bottom)
                        {
                            openSections.Add(Section.Inlet);
                            openExits.Add(Side.Left);
                        }
                        else if (entrance == Side.Left)
                        {
                            openSections.Add(Section.Inlet);
                            openExits.Add(Side.Bottom);
                        }
                    }
                    break;
                // Like the previous case, with Right in place of Left.
                case Schem.IVPHDBOnlyFunc:
                    {
                        if (entrance == Side.Bottom)
                        {
                            openSections.Add(Section.Inlet);
                            openExits.Add(Side.Right);
                        }
                        else if (entrance == Side.Right)
                        {
                            openSections.Add(Section.Inlet);
                            openExits.Add(Side.Bottom);
                        }
                    }
                    break;
                // Bottom, Left and Right all connect freely through the Inlet section. Each entry
                // side leaves by the other two.
                case Schem.IVPHFunc:
                    {
                        if(entrance == Side.Bottom)
                        {
                            openSections.Add(Section.Inlet);
                            openExits.Add(Side.Right);
                            openExits.Add(Side.Left);
                        }
                        else if (entrance == Side.Right || entrance == Side.Left)
                        {
                            openSections.Add(Section.Inlet);
                            openExits.Add(Side.Bottom);
                            openExits.Add(OppositeSide(entrance));
                        }
                    }

                    break;

                #endregion
                #region Pump

                // Accepts flow only from Bottom and has no exits, so a walk that reaches it ends
                // there after stamping Outlet and Component.
                case Schem.PumpPLOnlyFunc:
                    {
                        if (entrance == Side.Bottom)
                        {
                            openSections.Add(Section.Outlet);
                            openSections.Add(Section.Component);
                        }  
                    }
                    break;
                // Accepts flow only from Top. It stamps Inlet and Component and, with no exits,
                // ends the walk.
                case Schem.PumpPROnlyFunc:
                    {
                        if (entrance == Side.Top)
                        {
                            openSections.Add(Section.Inlet);
                            openSections.Add(Section.Component);
                        }
                    }
                    break;

                #endregion
                #region System Valve
                // Accepts flow only from Left. Outlet is reached freely and Component only when
                // on, and there is no exit.
                case Schem.SVBDOnlyFunc:
                    {
                        if (entrance == Side.Left)
                        {
                            openSections.Add(Section.Outlet);
                            onSections.Add(Section.Component);
                        }
                    }
                    break;
                // Same as the previous case, entered from Right instead.
                case Schem.SVDBOnlyFunc:
                    {
                        if (entrance == Side.Right)
                        {
                            openSections.Add(Section.Outlet);
                            onSections.Add(Section.Component);
                        }
                    }
                    break;

                // Accepts flow from either side. Like the one-sided forms it stamps Outlet freely
                // and Component when on, and it also passes straight through to the opposite side.
                case Schem.SVFunc:
                    {
                        if (entrance == Side.Left || entrance == Side.Right)
                        {
                            openSections.Add(Section.Outlet);
                            onSections.Add(Section.Component);
                            openExits.Add(OppositeSide(entrance));

                        }
                    }
                    break;
                #endregion
                #region System Valve SIV
                // The only kinds that answer Side.None, which is how a source cell starts its own
                // walk. Starting here stamps Component and, when on, Outlet and the Bottom exit.
                // Entering back from Bottom stamps Outlet and Component and goes no further.
                case Schem.SIV1Func:
                    {
                        if (entrance == Side.None)
                        {
                            openSections.Add(Section.Component);
                            onSections.Add(Section.Outlet);
                            onExits.Add(Side.Bottom);
                        }
                        else if (entrance == Side.Bottom)
                        {
                            openSections.Add(Section.Outlet);
                            openSections.Add(Section.Component);
                        }

                    }
                    break;
                // Same pattern as SIV1, with the Manifold section and the Left side.
                case Schem.SIV2Func:
                    {
                        if (entrance == Side.None)
                        {
                            openSections.Add(Section.Component);
                            onSections.Add(Section.Manifold);
                            onExits.Add(Side.Left);
                        }
                        else if (entrance == Side.Left)
                        {
                            openSections.Add(Section.Component);
                            openSections.Add(Section.Manifold);
                        }
                    }
                    break;
                // Same pattern as SIV1, with the Manifold section and the Right side.
                case Schem.SIV3Func:
                    {
                        if (entrance == Side.None)
                        {
                            openSections.Add(Section.Component);
                            onSections.Add(Section.Manifold);
                            onExits.Add(Side.Right);
                        }
                        else if (entrance == Side.Right)
                        {
                            openSections.Add(Section.Component);
                            openSections.Add(Section.Manifold);
                        }
                    }
                    break;
                // Same pattern as SIV1, with the Inlet section and the Top side.
                case Schem.SIV4Func:
                    {
                        if (entrance == Side.None)
                        {
                            openSections.Add(Section.Component);
                            onSections.Add(Section.Inlet);
                            onExits.Add(Side.Top);
                        }
                        else if (entrance == Side.Top)
                        {
                            openSections.Add(Section.Component);
                            openSections.Add(Section.Inlet);
                        }
                    }
                    break;
                #endregion
                #region Inline
                // A vertical version of the on-state link. Top holds Inlet and Component, and
                // Bottom holds Outlet. Each end reaches its own sections freely and the other end
                // only when on.
                case Schem.InlineDefaultFunc:
                    {
                        if (entrance == Side.Top)
                        {
                            openSections.Add(Section.Inlet);
                            openSections.Add(Section.Component);
                            onSections.Add(Section.Outlet);
                            onExits.Add(Side.Bottom);
                        }
                        else if (entrance == Side.Bottom)
                        {
                            openSections.Add(Section.Outlet);
                            onSections.Add(Section.Inlet);
                            onSections.Add(Section.Component);
                            onExits.Add(Side.Top);
                        }
                    }
                    break;
                
                // The same vertical link as InlineDefaultFunc, plus a manifold run from side to
                // side. That run stamps Manifold and passes through whatever the state.
                case Schem.InlineManFunc:
                    {
                        if (entrance == Side.Top)
                        {
                            openSections.Add(Section.Inlet);
                            openSections.Add(Section.Component);
                            onSections.Add(Section.Outlet);
                            onExits.Add(Side.Bottom);
                        }
                        else if (entrance == Side.Bottom)
                        {
                            openSections.Add(Section.Outlet);
                            onSections.Add(Section.Inlet);
                            onSections.Add(Section.Component);
                            onExits.Add(Side.Top);
                        }
                        else if (entrance == Side.Left || entrance == Side.Right)
                        {
                            openSections.Add(Section.Manifold);
                            openExits.Add(OppositeSide(entrance));
                        }
                    }
                    break;
                // Only the side-to-side manifold run, which is always open. Top and Bottom entries
                // add nothing.
                case Schem.ManifoldOnlyFunc:
                    {
                        if (entrance == Side.Left || entrance == Side.Right)
                        {
                            openSections.Add(Section.Manifold);
                            openExits.Add(OppositeSide(entrance));
                        }
                    }
                    break;
                // Top and Bottom pass freely to each other through Inlet and Component, and both
                // reach Outlet and the two sides when on. A side entry reaches Outlet and the
                // opposite side freely, and the vertical run only when on.
                case Schem.InlineBasicFunc:
                    {
                        if (entrance == Side.Top)
                        {
                            openSections.Add(Section.Inlet);
                            openSections.Add(Section.Component);
                            onSections.Add(Section.Outlet);
                            openExits.Add(Side.Bottom);
                            onExits.Add(Side.Left);
                            onExits.Add(Side.Right);
                        }
                        else if (entrance == Side.Bottom)
                        {
                            openSections.Add(Section.Inlet);
                            openSections.Add(Section.Component);
                            onSections.Add(Section.Outlet);
                            openExits.Add(Side.Top);
                            onExits.Add(Side.Left);
                            onExits.Add(Side.Right);
                        }
                        else if (entrance == Side.Left || entrance == Side.Right)
                        {
                            openSections.Add(Section.Outlet);
                            onSections.Add(Section.Component);
                            onSections.Add(Section.Inlet);
                            openExits.Add(OppositeSide(entrance));
                            onExits.Add(Side.Top);
                            onExits.Add(Side.Bottom);
                        }
                    }
                    break;
                // Same as InlineBasicFunc with the Right side removed. A Right entry adds nothing,
                // and no entry leaves by Right.
                case Schem.InlineBasicLeftOnlyFunc:
                    {
                        if (entrance == Side.Top)
                        {
                            openSections.Add(Section.Inlet);
                            openSections.Add(Section.Component);
                            onSections.Add(Section.Outlet);
                            openExits.Add(Side.Bottom);
                            onExits.Add(Side.Left);
                        }
                        else if (entrance == Side.Bottom)
                        {
                            openSections.Add(Section.Inlet);
                            openSections.Add(Section.Component);
                            onSections.Add(Section.Outlet);
                            openExits.Add(Side.Top);
                            onExits.Add(Side.Left);
                        }
                        else if (entrance == Side.Left)
                        {
                            openSections.Add(Section.Outlet);
                            onSections.Add(Section.Inlet);
                            onSections.Add(Section.Component);
                            onExits.Add(Side.Top);
                            onExits.Add(Side.Bottom);
                        }
                    }
                    break;
                // Same as InlineBasicFunc with the Left side removed. A Left entry adds nothing,
                // and no entry leaves by Left.
                case Schem.InlineBasicRightOnlyFunc:
                    {
                        if (entrance == Side.Top)
                        {
                            openSections.Add(Section.Inlet);
                            openSections.Add(Section.Component);
                            onSections.Add(Section.Outlet);
                            openExits.Add(Side.Bottom);
                            onExits.Add(Side.Right);
                        }
                        else if (entrance == Side.Bottom)
                        {
                            openSections.Add(Section.Inlet);
                            openSections.Add(Section.Component);
                            onSections.Add(Section.Outlet);
                            openExits.Add(Side.Top);
                            onExits.Add(Side.Right);
                        }
                        else if (entrance == Side.Right)
                        {
                            openSections.Add(Section.Outlet);
                            onSections.Add(Section.Inlet);
                            onSections.Add(Section.Component);
                            onExits.Add(Side.Top);
                            onExits.Add(Side.Bottom);
                        }
                    }
                    break;

                #endregion
                #region Control Component
                // A vertical passthrough with no state dependency. Top and Bottom connect freely
                // through Inlet and Component.
                case Schem.ControlOnlyFunc:
                    {
                        if (entrance == Side.Top)
                        {
                            openSections.Add(Section.Inlet);
                            openSections.Add(Section.Component);
                            openExits.Add(Side.Bottom);
                        }
                        else if (entrance == Side.Bottom)
                        {
                            openSections.Add(Section.Inlet);
                            openSections.Add(Section.Component);
                            openExits.Add(Side.Top);
                        }
                    }
                    break;
                // Bottom and Left always connect through Outlet. Top holds Inlet and Component and
                // joins them only when on. Example: entering at Bottom stamps Outlet, leaves
                // freely by Left, and reaches Top only when on.
                case Schem.ControlFunc:
                    {
                        if (entrance == Side.Top)
                        {
                            openSections.Add(Section.Inlet);
                            openSections.Add(Section.Component);
                            onSections.Add(Section.Outlet);
                            onExits.Add(Side.Bottom);
                            onExits.Add(Side.Left);
                        }
                        else if (entrance == Side.Bottom)
                        {
                            openSections.Add(Section.Outlet);
                            onSections.Add(Section.Component);
                            onSections.Add(Section.Inlet);
                            openExits.Add(Side.Left);
                            onExits.Add(Side.Top);
                        }
                        else if (entrance == Side.Left)
                        {
                            openSections.Add(Section.Outlet);
                            onSections.Add(Section.Component);
                            onSections.Add(Section.Inlet);
                            openExits.Add(Side.Bottom);
                            onExits.Add(Side.Top);
                        }
                    }
                    break;
                // Same as ControlFunc with Right in place of Left.
                case Schem.ControlFunc90DegRight:
                    {
                        if (entrance == Side.Top)
                        {
                            openSections.Add(Section.Inlet);
                            openSections.Add(Section.Component);
                            onSections.Add(Section.Outlet);
                            onExits.Add(Side.Bottom);
                            onExits.Add(Side.Right);
                        }
                        else if (entrance == Side.Bottom)
                        {
                            openSections.Add(Section.Outlet);
                            onSections.Add(Section.Component);
                            onSections.Add(Section.Inlet);
                            openExits.Add(Side.Right);
                            onExits.Add(Side.Top);
                        }
                        else if (entrance == Side.Right)
                        {
                            openSections.Add(Section.Outlet);
                            onSections.Add(Section.Component);
                            onSections.Add(Section.Inlet);
                            openExits.Add(Side.Bottom);
                            onExits.Add(Side.Top);
                        }
                    }
                    break;
                // Outlet freely joins Bottom, Left and Right, and Top (Inlet and Component) joins
                // them only when on. A side entry leaves freely by Bottom and the opposite side.
                case Schem.ControlFuncD3WayOpenD1D2Close:
                    {
                        if (entrance == Side.Top)
                        {
                            openSections.Add(Section.Inlet);
                            openSections.Add(Section.Component);
                            onSections.Add(Section.Outlet);
                            onExits.Add(Side.Bottom);
                            onExits.Add(Side.Left);
                            onExits.Add(Side.Right);
                        }
                        else if (entrance == Side.Bottom)
                        {
                            openSections.Add(Section.Outlet);
                            onSections.Add(Section.Component);
                            onSections.Add(Section.Inlet);
                            openExits.Add(Side.Left);
                            openExits.Add(Side.Right);
                            onExits.Add(Side.Top);
                        }
                        else if (entrance == Side.Left || entrance == Side.Right)
                        {
                            openSections.Add(Section.Outlet);
                            onSections.Add(Section.Component);
                            onSections.Add(Section.Inlet);
                            openExits.Add(Side.Bottom);
                            openExits.Add(OppositeSide(entrance));
                            onExits.Add(Side.Top);
                        }

                    }
                    break;
                #endregion
                #region Multi Position
                // Each entry side is a port: Top is Inlet, Bottom is Outlet, Left is Manifold. The
                // entry port's section is always stamped. If the entry port is the common port,
                // Component is open, the control port is reached when on, and the third port when
                // off. If the entry port is the control port, Component and the common port are
                // reached when on. Otherwise they are reached when off.
                case Schem.MultiPositionLeftOnlyFunc:
                    {
                        if (entrance == Side.Top)
                        {
                            // Top entry. Example with common Outlet and control Manifold: Inlet is
                            // the third port, so Component, Outlet and the Bottom exit are reached
                            // only when off.
                            openSections.Add(Section.Inlet);
                            // The entry is the common port. Component is always reached, and the
                            // control setting decides which other port is on and which is off.
                            if (commonPort == Port.Inlet)
                            {
                                openSections.Add(Section.Component);
                                if (controlPort == Port.Outlet)
                                {
                                    offSections.Add(Section.Manifold);
                                    onSections.Add(Section.Outlet);
                                    offExits.Add(Side.Left);
                                    onExits.Add(Side.Bottom);
                                }
                                else if (controlPort == Port.Manifold)
                                {
                                    offSections.Add(Section.Outlet);
                                    onSections.Add(Section.Manifold);
                                    offExits.Add(Side.Bottom);
                                    onExits.Add(Side.Left);
                                }
                            }
                            else if (commonPort == Port.Manifold)
                            {
                                // Common Manifold. The Top entry is either the control port
                                // (reached when on) or the third port (reached when off).
                                if (controlPort == Port.Inlet)
                                {
                                    onSections.Add(Section.Component);
                                    onSections.Add(Section.Manifold);
                                    onExits.Add(Side.Left);
                                }
                                else if (controlPort == Port.Outlet)
                                {
                                    offSections.Add(Section.Component);
                                    offSections.Add(Section.Manifold);
                                    offExits.Add(Side.Left);
                                }
                            }
                            else if (commonPort == Port.Outlet)
                            {
                                // Common Outlet. The Inlet entry reaches Component and Outlet when
                                // it is the control port (on), or when Manifold is the control
                                // port (off).
                                if (controlPort == Port.Inlet)
                                {
                                    onSections.Add(Section.Component);
                                    onSections.Add(Section.Outlet);
                                    onExits.Add(Side.Bottom);
                                }
                                else if (controlPort == Port.Manifold)
                                {
                                    offSections.Add(Section.Component);
                                    offSections.Add(Section.Outlet);
                                    offExits.Add(Side.Bottom);
                                }
                            }
                        }
                        else if (entrance == Side.Bottom)
                        {
                            // Bottom entry is the Outlet port. It follows the same rule, with
                            // Outlet as the entry port.
                            openSections.Add(Section.Outlet);
                            if (commonPort == Port.Inlet)
                            {
                                if (controlPort == Port.Outlet)
                                {
                                    onSections.Add(Section.Component);
                                    onSections.Add(Section.Inlet);
                                    onExits.Add(Side.Top);
                                }
                                else if (controlPort == Port.Manifold)
                                {
                                    offSections.Add(Section.Component);
                                    offSections.Add(Section.Inlet);
                                    offExits.Add(Side.Top);
                                }
                            }
                            else if (commonPort == Port.Manifold)
                            {
                                if (controlPort == Port.Inlet)
                                {
                                    offSections.Add(Section.Component);
                                    offSections.Add(Section.Manifold);
                                    offExits.Add(Side.Left);
                                }
                                else if (controlPort == Port.Outlet)
                                {
                                    onSections.Add(Section.Component);
                                    onSections.Add(Section.Manifold);
                                    onExits.Add(Side.Left);
                                }
                            }
                            else if (commonPort == Port.Outlet)
                            {
                                openSections.Add(Section.Component);
                                if (controlPort == Port.Inlet)
                                {
                                    offSections.Add(Section.Manifold);
                                    onSections.Add(Section.Inlet);
                                    offExits.Add(Side.Left);
                                    onExits.Add(Side.Top);
                                }
                                else if (controlPort == Port.Manifold)
                                {
                                    offSections.Add(Section.Inlet);
                                    onSections.Add(Section.Manifold);
                                    offExits.Add(Side.Top);
                                    onExits.Add(Side.Left);
                                }
                            }
                        }
                        else if (entrance == Side.Left)
                        {
                            // Left entry is the Manifold port. Combinations outside the listed
                            // ones, such as common and control on the same port, add only the
                            // entry section.
                            openSections.Add(Section.Manifold);
                            if (commonPort == Port.Inlet)
                            {
                                if (controlPort == Port.Outlet)
                                {
                                    offSections.Add(Section.Component);
                                    offSections.Add(Section.Inlet);
                                    offExits.Add(Side.Top);
                                }
                                else if (controlPort == Port.Manifold)
                                {
                                    onSections.Add(Section.Component);
                                    onSections.Add(Section.Inlet);
                                    onExits.Add(Side.Top);
                                }
                            }
                            else if (commonPort == Port.Manifold)
                            {
                                openSections.Add(Section.Component);
                                if (controlPort == Port.Inlet)
                                {
                                    offSections.Add(Section.Outlet);
                                    onSections.Add(Section.Inlet);
                                    offExits.Add(Side.Bottom);
                                    onExits.Add(Side.Top);
                                }
                                else if (controlPort == Port.Outlet)
                                {
                                    offSections.Add(Section.Inlet);
                                    onSections.Add(Section.Outlet);
                                    offExits.Add(Side.Top);
                                    onExits.Add(Side.Bottom);
                                }
                            }
                            else if (commonPort == Port.Outlet)
                            {
                                if (controlPort == Port.Inlet)
                                {
                                    offSections.Add(Section.Component);
                                    offSections.Add(Section.Outlet);
                                    offExits.Add(Side.Bottom);
                                }
                                else if (controlPort == Port.Manifold)
                                {
                                    onSections.Add(Section.Component);
                                    onSections.Add(Section.Outlet);
                                    onExits.Add(Side.Bottom);
                                }
                            }
                        }
                    }
                    break;
                // Mirror of the left-only form, with the Manifold port on the Right side.
                case Schem.MultiPositionRightOnlyFunc:
                    {
                        if (entrance == Side.Top)
                        {
                            openSections.Add(Section.Inlet);
                            if (commonPort == Port.Inlet)
                            {
                                openSections.Add(Section.Component);
                                if (controlPort == Port.Outlet)
                                {
                                    offSections.Add(Section.Manifold);
                                    onSections.Add(Section.Outlet);
                                    offExits.Add(Side.Right);
                                    onExits.Add(Side.Bottom);
                                }
                                else if (controlPort == Port.Manifold)
                                {
                                    offSections.Add(Section.Outlet);
                                    onSections.Add(Section.Manifold);
                                    offExits.Add(Side.Bottom);
                                    onExits.Add(Side.Right);
                                }
                            }
                            else if (commonPort == Port.Manifold)
                            {
                                if (controlPort == Port.Inlet)
                                {
                                    onSections.Add(Section.Component);
                                    onSections.Add(Section.Manifold);
                                    onExits.Add(Side.Right);
                                }
                                else if (controlPort == Port.Outlet)
                                {
                                    offSections.Add(Section.Component);
                                    offSections.Add(Section.Manifold);
                                    offExits.Add(Side.Right);
                                }
                            }
                            else if (commonPort == Port.Outlet)
                            {
                                if (controlPort == Port.Inlet)
                                {
                                    onSections.Add(Section.Component);
                                    onSections.Add(Section.Outlet);
                                    onExits.Add(Side.Bottom);
                                }
                                else if (controlPort == Port.Manifold)
                                {
                                    offSections.Add(Section.Component);
                                    offSections.Add(Section.Outlet);
                                    offExits.Add(Side.Bottom);
                                }
                            }
                        }
                        else if (entrance == Side.Bottom)
                        {
                            openSections.Add(Section.Outlet);
                            if (commonPort == Port.Inlet)
                            {
                                if (controlPort == Port.Outlet)
                                {
                                    onSections.Add(Section.Component);
                                    onSections.Add(Section.Inlet);
                                    onExits.Add(Side.Top);
                                }
                                else if (controlPort == Port.Manifold)
                                {
                                    offSections.Add(Section.Component);
                                    offSections.Add(Section.Inlet);
                                    offExits.Add(Side.Top);
                                }
                            }
                            else if (commonPort == Port.Manifold)
                            {
                                if (controlPort == Port.Inlet)
                                {
                                    offSections.Add(Section.Component);
                                    offSections.Add(Section.Manifold);
                                    offExits.Add(Side.Right);
                                }
                                else if (controlPort == Port.Outlet)
                                {
                                    onSections.Add(Section.Component);
                                    onSections.Add(Section.Manifold);
                                    onExits.Add(Side.Right);
                                }
                            }
                            else if (commonPort == Port.Outlet)
                            {
                                openSections.Add(Section.Component);
                                if (controlPort == Port.Inlet)
                                {
                                    offSections.Add(Section.Manifold);
                                    onSections.Add(Section.Inlet);
                                    offExits.Add(Side.Right);
                                    onExits.Add(Side.Top);
                                }
                                else if (controlPort == Port.Manifold)
                                {
                                    offSections.Add(Section.Inlet);
                                    onSections.Add(Section.Manifold);
                                    offExits.Add(Side.Top);
                                    onExits.Add(Side.Right);
                                }
                            }
                        }
                        else if (entrance == Side.Right)
                        {
                            openSections.Add(Section.Manifold);
                            if (commonPort == Port.Inlet)
                            {
                                if (controlPort == Port.Outlet)
                                {
                                    offSections.Add(Section.Component);
                                    offSections.Add(Section.Inlet);
                                    offExits.Add(Side.Top);
                                }
                                else if (controlPort == Port.Manifold)
                                {
                                    onSections.Add(Section.Component);
                                    onSections.Add(Section.Inlet);
                                    onExits.Add(Side.Top);
                                }
                            }
                            else if (commonPort == Port.Manifold)
                            {
                                openSections.Add(Section.Component);
                                if (controlPort == Port.Inlet)
                                {
                                    offSections.Add(Section.Outlet);
                                    onSections.Add(Section.Inlet);
                                    offExits.Add(Side.Bottom);
                                    onExits.Add(Side.Top);
                                }
                                else if (controlPort == Port.Outlet)
                                {
                                    offSections.Add(Section.Inlet);
                                    onSections.Add(Section.Outlet);
                                    offExits.Add(Side.Top);
                                    onExits.Add(Side.Bottom);
                                }
                            }
                            else if (commonPort == Port.Outlet)
                            {
                                if (controlPort == Port.Inlet)
                                {
                                    offSections.Add(Section.Component);
                                    offSections.Add(Section.Outlet);
                                    offExits.Add(Side.Bottom);
                                }
                                else if (controlPort == Port.Manifold)
                                {
                                    onSections.Add(Section.Component);
                                    onSections.Add(Section.Outlet);
                                    onExits.Add(Side.Bottom);
                                }
                            }
                        }
                    }
                    break;
                // Same port rule as the one-sided forms, but the Manifold port spans both sides.
                // Whenever Manifold is reached, both Left and Right are exits.
                case Schem.MultiPositionFunc:
                    {
                        if (entrance == Side.Top)
                        {
                            openSections.Add(Section.Inlet);
                            if (commonPort == Port.Inlet)
                            {
                                openSections.Add(Section.Component);
                                if (controlPort == Port.Outlet)
                                {
                                    // Example: common Inlet, control Outlet, entering at Top. When
                                    // off, Manifold is stamped and both sides are exits. When on,
                                    // Outlet is stamped and Bottom is the exit.
                                    offSections.Add(Section.Manifold);
                                    onSections.Add(Section.Outlet);
                                    offExits.Add(Side.Left);
                                    offExits.Add(Side.Right);
                                    onExits.Add(Side.Bottom);
                                }
                                else if (controlPort == Port.Manifold)
                                {
                                    offSections.Add(Section.Outlet);
                                    onSections.Add(Section.Manifold);
                                    offExits.Add(Side.Bottom);
                                    onExits.Add(Side.Left);
                                    onExits.Add(Side.Right);
                                }
                            }
                            else if (commonPort == Port.Manifold)
                            {
                                if (controlPort == Port.Inlet)
                                {
                                    onSections.Add(Section.Component);
                                    onSections.Add(Section.Manifold);
                                    onExits.Add(Side.Left);
                                    onExits.Add(Side.Right);
                                }
                                else if (controlPort == Port.Outlet)
                                {
                                    offSections.Add(Section.Component);
                                    offSections.Add(Section.Manifold);
                                    offExits.Add(Side.Left);
                                    offExits.Add(Side.Right);
                                }
                            }
                            else if (commonPort == Port.Outlet)
                            {
                                if (controlPort == Port.Inlet)
                                {
                                    onSections.Add(Section.Component);
                                    onSections.Add(Section.Outlet);
                                    onExits.Add(Side.Bottom);
                                }
                                else if (controlPort == Port.Manifold)
                                {
                                    offSections.Add(Section.Component);
                                    offSections.Add(Section.Outlet);
                                    offExits.Add(Side.Bottom);
                                }
                            }
                        }
                        else if (entrance == Side.Bottom)
                        {
                            openSections.Add(Section.Outlet);
                            if (commonPort == Port.Inlet)
                            {
                                if (controlPort == Port.Outlet)
                                {
                                    onSections.Add(Section.Component);
                                    onSections.Add(Section.Inlet);
                                    onExits.Add(Side.Top);
                                }
                                else if (controlPort == Port.Manifold)
                                {
                                    offSections.Add(Section.Component);
                                    offSections.Add(Section.Inlet);
                                    offExits.Add(Side.Top);
                                }
                            }
                            else if (commonPort == Port.Manifold)
                            {
                                if (controlPort == Port.Inlet)
                                {
                                    offSections.Add(Section.Component);
                                    offSections.Add(Section.Manifold);
                                    offExits.Add(Side.Left);
                                    offExits.Add(Side.Right);
                                }
                                else if (controlPort == Port.Outlet)
                                {
                                    onSections.Add(Section.Component);
                                    onSections.Add(Section.Manifold);
                                    onExits.Add(Side.Left);
                                    onExits.Add(Side.Right);
                                }
                            }
                            else if (commonPort == Port.Outlet)
                            {
                                openSections.Add(Section.Component);
                                if (controlPort == Port.Inlet)
                                {
                                    offSections.Add(Section.Manifold);
                                    onSections.Add(Section.Inlet);
                                    offExits.Add(Side.Left);
                                    offExits.Add(Side.Right);
                                    onExits.Add(Side.Top);
                                }
                                else if (controlPort == Port.Manifold)
                                {
                                    offSections.Add(Section.Inlet);
                                    onSections.Add(Section.Manifold);
                                    offExits.Add(Side.Top);
                                    onExits.Add(Side.Left);
                                    onExits.Add(Side.Right);
                                }
                            }
                        }
                        else if (entrance == Side.Left || entrance == Side.Right)
                        {
                            // A side entry always continues freely to the opposite side, so the
                            // manifold run never depends on the state. The port rule then applies
                            // to Top and Bottom.
                            openSections.Add(Section.Manifold);
                            openExits.Add(OppositeSide(entrance));
                            if (commonPort == Port.Inlet)
                            {
                                if (controlPort == Port.Outlet)
                                {
                                    offSections.Add(Section.Component);
                                    offSections.Add(Section.Inlet);
                                    offExits.Add(Side.Top);
                                }
                                else if (controlPort == Port.Manifold)
                                {
                                    onSections.Add(Section.Component);
                                    onSections.Add(Section.Inlet);
                                    onExits.Add(Side.Top);
                                }
                            }
                            else if (commonPort == Port.Manifold)
                            {
                                openSections.Add(Section.Component);
                                if (controlPort == Port.Inlet)
                                {
                                    offSections.Add(Section.Outlet);
                                    onSections.Add(Section.Inlet);
                                    offExits.Add(Side.Bottom);
                                    onExits.Add(Side.Top);
                                }
                                else if (controlPort == Port.Outlet)
                                {
                                    offSections.Add(Section.Inlet);
                                    onSections.Add(Section.Outlet);
                                    offExits.Add(Side.Top);
                                    onExits.Add(Side.Bottom);
                                }
                            }
                            else if (commonPort == Port.Outlet)
                            {
                                if (controlPort == Port.Inlet)
                                {
                                    offSections.Add(Section.Component);
                                    offSections.Add(Section.Outlet);
                                    offExits.Add(Side.Bottom);
                                }
                                else if (controlPort == Port.Manifold)
                                {
                                    onSections.Add(Section.Component);
                                    onSections.Add(Section.Outlet);
                                    onExits.Add(Side.Bottom);
                                }
                            }
                        }
                    }
                    break;
                #endregion
                #region Passthru Tee
                // A passthrough with no state. Top, Bottom and Left all join freely through the
                // Inlet section. Each entry leaves by the other two arms, and a Right entry adds
                // nothing.
                case Schem.PassthroughTeeLeftFunc:
                    {
                        if (entrance == Side.Top)
                        {
                            openSections.Add(Section.Inlet);
                            openExits.Add(Side.Bottom);
                            openExits.Add(Side.Left);
                        }
                        else if (entrance == Side.Bottom)
                        {
                            openSections.Add(Section.Inlet);
                            openExits.Add(Side.Top);
                            openExits.Add(Side.Left);
                        }
                        else if (entrance == Side.Left)
                        {
                            openSections.Add(Section.Inlet);
                            openExits.Add(Side.Bottom);
                            openExits.Add(Side.Top);
                        }
                    }
                    break;
                // Same as the left tee with Right in place of Left.
                case Schem.PassthroughTeeRightFunc:
                    {
                        if (entrance == Side.Top)
                        {
                            openSections.Add(Section.Inlet);
                            openExits.Add(Side.Bottom);
                            openExits.Add(Side.Right);
                        }
                        else if (entrance == Side.Bottom)
                        {
                            openSections.Add(Section.Inlet);
                            openExits.Add(Side.Top);
                            openExits.Add(Side.Right);
                        }
                        else if (entrance == Side.Right)
                        {
                            openSections.Add(Section.Inlet);
                            openExits.Add(Side.Bottom);
                            openExits.Add(Side.Top);
                        }
                    }
                    break;
                // All four sides join freely through Inlet, and each entry leaves by the other
                // three.
                case Schem.PassthroughCrossFunc:
                    {
                        if (entrance == Side.Top)
                        {
                            openSections.Add(Section.Inlet);
                            openExits.Add(Side.Bottom);
                            openExits.Add(Side.Left);
                            openExits.Add(Side.Right);
                        }
                        else if (entrance == Side.Bottom)
                        {
                            openSections.Add(Section.Inlet);
                            openExits.Add(Side.Top);
                            openExits.Add(Side.Left);
                            openExits.Add(Side.Right);
                        }
                        else if (entrance == Side.Right || entrance == Side.Left)
                        {
                            openSections.Add(Section.Inlet);
                            openExits.Add(Side.Bottom);
                            openExits.Add(OppositeSide(entrance));
                            openExits.Add(Side.Top);
                        }
                    }
                    break;
                #endregion
                #region Component Tee
                // Top and Left join freely through Inlet and Component. Bottom holds Outlet and
                // joins them only when on. A Bottom entry reaches Top and Left only when on.
                case Schem.ComponentTeeLeftFunc:
                    {
                        if (entrance == Side.Top)
                        {
                            openSections.Add(Section.Inlet);
                            openSections.Add(Section.Component);
                            onSections.Add(Section.Outlet);
                            openExits.Add(Side.Left);
                            onExits.Add(Side.Bottom);
                        }
                        else if (entrance == Side.Bottom)
                        {
                            openSections.Add(Section.Outlet);
                            onSections.Add(Section.Component);
                            onSections.Add(Section.Inlet);
                            onExits.Add(Side.Left);
                            onExits.Add(Side.Top);
                        }
                        else if (entrance == Side.Left)
                        {
                            openSections.Add(Section.Inlet);
                            openSections.Add(Section.Component);
                            onSections.Add(Section.Outlet);
                            openExits.Add(Side.Top);
                            onExits.Add(Side.Bottom);
                        }
                    }
                    break;
                // Same as the left component tee with Right in place of Left.
                case Schem.ComponentTeeRightFunc:
                    {
                        if (entrance == Side.Top)
                        {
                            openSections.Add(Section.Inlet);
                            openSections.Add(Section.Component);
                            onSections.Add(Section.Outlet);
                            openExits.Add(Side.Right);
                            onExits.Add(Side.Bottom);
                        }
                        else if (entrance == Side.Bottom)
                        {
                            openSections.Add(Section.Outlet);
                            onSections.Add(Section.Component);
                            onSections.Add(Section.Inlet);
                            onExits.Add(Side.Right);
                            onExits.Add(Side.Top);
                        }
                        else if (entrance == Side.Right)
                        {
                            openSections.Add(Section.Inlet);
                            openSections.Add(Section.Component);
                            onSections.Add(Section.Outlet);
                            openExits.Add(Side.Top);
                            onExits.Add(Side.Bottom);
                        }
                    }
                    break;
                // Top, Left and Right all join freely through Inlet and Component. Bottom holds
                // Outlet and joins them only when on.
                case Schem.ComponentTeeFunc:
                    {
                        if (entrance == Side.Top)
                        {
                            openSections.Add(Section.Inlet);
                            openSections.Add(Section.Component);
                            onSections.Add(Section.Outlet);
                            openExits.Add(Side.Left);
                            openExits.Add(Side.Right);
                            onExits.Add(Side.Bottom);
                        }
                        else if (entrance == Side.Bottom)
                        {
                            openSections.Add(Section.Outlet);
                            onSections.Add(Section.Component);
                            onSections.Add(Section.Inlet);
                            onExits.Add(Side.Left);
                            onExits.Add(Side.Right);
                            onExits.Add(Side.Top);
                        }
                        else if (entrance == Side.Left || entrance == Side.Right)
                        {
                            openSections.Add(Section.Inlet);
                            openSections.Add(Section.Component);
                            onSections.Add(Section.Outlet);
                            openExits.Add(Side.Top);
                            openExits.Add(OppositeSide(entrance));
                            onExits.Add(Side.Bottom);
                        }
                    }
                    break;
                #endregion
                #region Passthru
              
                // An elbow with no state. Top and Left join freely through Inlet.
                case Schem.PassthroughFunc90DegLeft:
                    {
                        if(entrance == Side.Top)
                        {
                            openSections.Add(Section.Inlet);
                            openExits.Add(Side.Left);
                        }
                        else if(entrance == Side.Left)
                        {
                            openSections.Add(Section.Inlet);
                            openExits.Add(Side.Top);
                        }
                    }
                    break;
                // An elbow with no state. Top and Right join freely through Inlet.
                case Schem.PassthroughFunc90DegRight:
                    {
                        if (entrance == Side.Top)
                        {
                            openSections.Add(Section.Inlet);
                            openExits.Add(Side.Right);
                        }
                        else if (entrance == Side.Right)
                        {
                            openSections.Add(Section.Inlet);
                            openExits.Add(Side.Top);
                        }
                    }
                    break;
                // Top, Left and Right join freely through Inlet. A Bottom entry adds nothing.
                case Schem.PassthroughFunc:
                    {
                        if (entrance == Side.Top)
                        {
                            openSections.Add(Section.Inlet);
                            openExits.Add(Side.Right);
                            openExits.Add(Side.Left);
                        }
                        else if (entrance == Side.Right || entrance == Side.Left)
                        {
                            openSections.Add(Section.Inlet);
                            openExits.Add(Side.Top);
                            openExits.Add(OppositeSide(entrance));
                        }
                    }
                    break;
                #endregion
                #region Non components

                // These kinds contribute nothing in the table, so a walk reaching them stops
                // unless the inline rules below add a path. The two indirect kinds are normally
                // resolved in SetCell before this table is read.
                case Schem.Empty:
                case Schem.LineStraight:
                case Schem.LineCorner:
                case Schem.MultiPositionFunctionality:
                case Schem.SSVFunctionality:
                    break;

                #endregion
            }



            // Runs even when the table added nothing. On an inline start cell, all Left/Right
            // exits are folded into one InlineBottom exit, which GetAdjacentCell treats as the
            // cell below. The branches are exclusive, so a cell flagged as both start and end is
            // handled only as a start.
            if (isInlineStart)
            {
                // Example: IVPHFunc entered from Bottom gives openExits [Right, Left]. After this
                // call the list is [InlineBottom], so the walk leaves downward only once.
                ReplaceLeftRightWithInline(openExits, Side.InlineBottom);
                ReplaceLeftRightWithInline(onExits, Side.InlineBottom);
                ReplaceLeftRightWithInline(offExits, Side.InlineBottom);
            }
            else if (isInlineEnd)
            {
                // On an inline end cell, Left/Right exits are folded into one InlineTop exit,
                // which leads to the cell above.
                ReplaceLeftRightWithInline(openExits, Side.InlineTop);
                ReplaceLeftRightWithInline(onExits, Side.InlineTop);
                ReplaceLeftRightWithInline(offExits, Side.InlineTop);
            }
            else if(isInlineThru && (entrance == Side.InlineBottom || entrance == Side.InlineTop))
            {
                // A thru cell entered along an inline link stamps its Inline section and carries
                // on to the opposite inline side. Example: InlineTop in, InlineBottom out. This
                // only happens when the cell is neither a start nor an end.
                openSections.Add(Section.Inline);
                openExits.Add(OppositeSide(entrance));
            }
        }

        /// <summary>
        /// The SSV counterpart of the plain table. It appends sections and exits for one SSV layout
        /// and one entry side, has no default branch, and never applies the inline rules.
        /// SSVLoopLeft and SSVLoopRight exits reach the same neighbours as Left and Right, but
        /// arrive with the loop entrance, so they only connect to cells that answer a loop side.
        /// </summary>
        private static void SetCellFromSSVFunctionality(SSVFunctionality functionality,
            Side entrance, List<Section> openSections, List<Section> onSections,
            List<Section> offSections, List<Side> openExits, List<Side> onExits, List<Side> offExits)
        {
            switch (functionality)
            {
                #region SSV Generic
                // Top holds Inlet. When on, it reaches Component, Outlet and the left loop. When
                // off, it reaches Manifold and both sides. The loop entry reaches Top when on. A
                // side entry runs freely to the opposite side and reaches Top when off.
                case SSVFunctionality.Generic1:
                {
                    if (entrance == Side.Top)
                    {
                        openSections.Add(Section.Inlet);
                        onSections.Add(Section.Component);
                        onSections.Add(Section.Outlet);
                        offSections.Add(Section.Manifold);
                        // The left neighbour is entered as SSVLoopRight, so it only responds if
                        // its own layout handles that entry, as Generic2 does.
                        onExits.Add(Side.SSVLoopLeft);
                        offExits.Add(Side.Left);
                        offExits.Add(Side.Right);
                    }
                    else if (entrance == Side.SSVLoopLeft)
                    {
                        openSections.Add(Section.Outlet);
                        onSections.Add(Section.Inlet);
                        onSections.Add(Section.Component);
                        onExits.Add(Side.Top);
                    }
                    else if (entrance == Side.Left || entrance == Side.Right)
                    {
                        openSections.Add(Section.Manifold);
                        offSections.Add(Section.Inlet);
                        offSections.Add(Section.Component);
                        offExits.Add(Side.Top);
                        openExits.Add(OppositeSide(entrance));
                    }
                }
                    break;
                // Same as Generic1, mirrored: Bottom holds Inlet and the loop runs to the right
                // neighbour.
                case SSVFunctionality.Generic2:
                {
                    if (entrance == Side.Bottom)
                    {
                        openSections.Add(Section.Inlet);
                        onSections.Add(Section.Component);
                        onSections.Add(Section.Outlet);
                        offSections.Add(Section.Manifold);
                        onExits.Add(Side.SSVLoopRight);
                        offExits.Add(Side.Left);
                        offExits.Add(Side.Right);
                    }
                    else if (entrance == Side.SSVLoopRight)
                    {
                        openSections.Add(Section.Outlet);
                        onSections.Add(Section.Inlet);
                        onSections.Add(Section.Component);
                        onExits.Add(Side.Bottom);
                    }
                    else if (entrance == Side.Left || entrance == Side.Right)
                    {
                        openSections.Add(Section.Manifold);
                        offSections.Add(Section.Inlet);
                        offSections.Add(Section.Component);
                        offExits.Add(Side.Bottom);
                        openExits.Add(OppositeSide(entrance));
                    }
                }
                    break;
                // The same table as Generic1.
                case SSVFunctionality.Generic3:
                {
                    if (entrance == Side.Top)
                    {
                        openSections.Add(Section.Inlet);
                        onSections.Add(Section.Component);
                        onSections.Add(Section.Outlet);
                        offSections.Add(Section.Manifold);
                        onExits.Add(Side.SSVLoopLeft);
                        offExits.Add(Side.Left);
                        offExits.Add(Side.Right);
                    }
                    else if (entrance == Side.SSVLoopLeft)
                    {
                        openSections.Add(Section.Outlet);
                        onSections.Add(Section.Inlet);
                        onSections.Add(Section.Component);
                        onExits.Add(Side.Top);
                    }
                    else if (entrance == Side.Left || entrance == Side.Right)
                    {
                        openSections.Add(Section.Manifold);
                        offSections.Add(Section.Inlet);
                        offSections.Add(Section.Component);
                        offExits.Add(Side.Top);
                        openExits.Add(OppositeSide(entrance));
                    }
                }
                    break;
                // The same table as Generic2.
                case SSVFunctionality.Generic4:
                {
                    if (entrance == Side.Bottom)
                    {
                        openSections.Add(Section.Inlet);
                        onSections.Add(Section.Component);
                        onSections.Add(Section.Outlet);
                        offSections.Add(Section.Manifold);
                        onExits.Add(Side.SSVLoopRight);
                        offExits.Add(Side.Left);
                        offExits.Add(Side.Right);
                    }
                    else if (entrance == Side.SSVLoopRight)
                    {
                        openSections.Add(Section.Outlet);
                        onSections.Add(Section.Inlet);
                        onSections.Add(Section.Component);
                        onExits.Add(Side.Bottom);
                    }
                    else if (entrance == Side.Left || entrance == Side.Right)
                    {
                        openSections.Add(Section.Manifold);
                        offSections.Add(Section.Inlet);
                        offSections.Add(Section.Component);
                        offExits.Add(Side.Bottom);
                        openExits.Add(OppositeSide(entrance));
                    }
                }
                    break;
                #endregion
                #region LLIV
                // Only a Left entry is handled. It stamps Component and Manifold freely and has no
                // exits, so the walk ends here.
                case SSVFunctionality.LLIVLeft:
                {
                    if (entrance == Side.Left)
                    {
                        openSections.Add(Section.Component);
                        openSections.Add(Section.Manifold);
                    }
                }
                    break;
                // Same as LLIVLeft but entered from Right.
                case SSVFunctionality.LLIVRight:
                {
                    if (entrance == Side.Right)
                    {
                        openSections.Add(Section.Component);
                        openSections.Add(Section.Manifold);
                    }
                }
                    break;
                // The Left dead-end of LLIVLeft, plus a free vertical run through Inlet between
                // Top and Bottom.
                case SSVFunctionality.LLIV:
                {
                    if (entrance == Side.Left)
                    {
                        openSections.Add(Section.Component);
                        openSections.Add(Section.Manifold);
                    }
                    else if (entrance == Side.Top || entrance == Side.Bottom)
                    {
                        openSections.Add(Section.Inlet);
                        openExits.Add(OppositeSide(entrance));
                    }
                }
                    break;
                // The Right dead-end, plus the same free vertical run through Inlet.
                case SSVFunctionality.LLIH:
                {
                    if (entrance == Side.Right)
                    {
                        openSections.Add(Section.Component);
                        openSections.Add(Section.Manifold);
                    }
                    else if (entrance == Side.Top || entrance == Side.Bottom)
                    {
                        openSections.Add(Section.Inlet);
                        openExits.Add(OppositeSide(entrance));
                    }
                }
                    break;
                #endregion
                #region RLIVLeft
                // Only a Right entry is handled. It stamps Component and Manifold with no exits.
                case SSVFunctionality.RLIVLeft:
                {
                    if (entrance == Side.Right)
                    {
                        openSections.Add(Section.Component);
                        openSections.Add(Section.Manifold);
                    }
                }
                    break;
                // Only a Left entry is handled. It stamps Component and Manifold with no exits.
                case SSVFunctionality.RLIVRight:
                {
                    if (entrance == Side.Left)
                    {
                        openSections.Add(Section.Component);
                        openSections.Add(Section.Manifold);
                    }
                }
                    break;
                // The Right dead-end, plus a free vertical run through Inlet.
                case SSVFunctionality.RLIV:
                {
                    if (entrance == Side.Right)
                    {
                        openSections.Add(Section.Component);
                        openSections.Add(Section.Manifold);
                    }
                    else if (entrance == Side.Top || entrance == Side.Bottom)
                    {
                        openSections.Add(Section.Inlet);
                        openExits.Add(OppositeSide(entrance));
                    }
                }
                    break;
                // The Left dead-end, plus a free vertical run through Inlet.
                case SSVFunctionality.RLIH:
                {
                    if (entrance == Side.Left)
                    {
                        openSections.Add(Section.Component);
                        openSections.Add(Section.Manifold);
                    }
                    else if (entrance == Side.Top || entrance == Side.Bottom)
                    {
                        openSections.Add(Section.Inlet);
                        openExits.Add(OppositeSide(entrance));
                    }
                }
                    break;
                #endregion
                #region LLIO
                // Top holds Inlet and Bottom holds Outlet, and they join through Component only
                // when on. The side-to-side manifold run is always open and reaches Component when
                // off.
                case SSVFunctionality.LLIO:
                {
                    if (entrance == Side.Top)
                    {
                        openSections.Add(Section.Inlet);
                        onSections.Add(Section.Component);
                        onSections.Add(Section.Outlet);
                        onExits.Add(Side.Bottom);
                    }
                    if (entrance == Side.Bottom)
                    {
                        openSections.Add(Section.Outlet);
                        onSections.Add(Section.Component);
                        onSections.Add(Section.Inlet);
                        onExits.Add(Side.Top);
                    }
                    else if (entrance == Side.Left || entrance == Side.Right)
                    {
                        openSections.Add(Section.Manifold);
                        offSections.Add(Section.Component);
                        openExits.Add(OppositeSide(entrance));
                    }
                }
                    break;
                // Same shape as LLIO with Top and Bottom swapped: Bottom holds Inlet and Top holds
                // Outlet.
                case SSVFunctionality.LLIIOT:
                {
                    if (entrance == Side.Bottom)
                    {
                        openSections.Add(Section.Inlet);
                        onSections.Add(Section.Component);
                        onSections.Add(Section.Outlet);
                        onExits.Add(Side.Top);
                    }
                    if (entrance == Side.Top)
                    {
                        openSections.Add(Section.Outlet);
                        onSections.Add(Section.Component);
                        onSections.Add(Section.Inlet);
                        onExits.Add(Side.Bottom);
                    }
                    else if (entrance == Side.Left || entrance == Side.Right)
                    {
                        openSections.Add(Section.Manifold);
                        offSections.Add(Section.Component);
                        openExits.Add(OppositeSide(entrance));
                    }
                }
                    break;
                // A Top entry reaches Inlet and Component freely, Outlet and Bottom when on, and
                // Manifold and both sides when off. A side entry runs freely across, reaches
                // Component freely, and reaches Inlet and Top when off.
                case SSVFunctionality.LLIOIM:
                {
                    if (entrance == Side.Top)
                    {
                        openSections.Add(Section.Inlet);
                        openSections.Add(Section.Component);
                        onSections.Add(Section.Outlet);
                        offSections.Add(Section.Manifold);
                        offExits.Add(Side.Left);
                        offExits.Add(Side.Right);
                        onExits.Add(Side.Bottom);
                    }
                    else if (entrance == Side.Bottom)
                    {
                        openSections.Add(Section.Outlet);
                        onSections.Add(Section.Component);
                        onSections.Add(Section.Inlet);
                        onExits.Add(Side.Top);
                    }
                    else if (entrance == Side.Left || entrance == Side.Right)
                    {
                        openSections.Add(Section.Manifold);
                        offSections.Add(Section.Inlet);
                        openSections.Add(Section.Component);
                        offExits.Add(Side.Top);
                        openExits.Add(OppositeSide(entrance));
                    }
                }
                    break;
                // Same as LLIOIM with Top and Bottom swapped, so the Inlet side is Bottom.
                case SSVFunctionality.LLIOMI:
                {
                    if (entrance == Side.Bottom)
                    {
                        openSections.Add(Section.Inlet);
                        openSections.Add(Section.Component);
                        onSections.Add(Section.Outlet);
                        offSections.Add(Section.Manifold);
                        offExits.Add(Side.Left);
                        offExits.Add(Side.Right);
                        onExits.Add(Side.Top);
                    }
                    else if (entrance == Side.Top)
                    {
                        openSections.Add(Section.Outlet);
                        onSections.Add(Section.Component);
                        onSections.Add(Section.Inlet);
                        onExits.Add(Side.Bottom);
                    }
                    else if (entrance == Side.Left || entrance == Side.Right)
                    {
                        openSections.Add(Section.Manifold);
                        offSections.Add(Section.Inlet);
                        openSections.Add(Section.Component);
                        offExits.Add(Side.Bottom);
                        openExits.Add(OppositeSide(entrance));
                    }
                }
                    break;
                // Like LLIOIM, except Component is not free. From Top it needs the on state, and
                // from a side it needs the off state.
                case SSVFunctionality.LLIOII:
                {
                    if (entrance == Side.Top)
                    {
                        openSections.Add(Section.Inlet);
                        onSections.Add(Section.Component);
                        onSections.Add(Section.Outlet);
                        offSections.Add(Section.Manifold);
                        offExits.Add(Side.Left);
                        offExits.Add(Side.Right);
                        onExits.Add(Side.Bottom);
                    }
                    else if (entrance == Side.Bottom)
                    {
                        openSections.Add(Section.Outlet);
                        onSections.Add(Section.Component);
                        onSections.Add(Section.Inlet);
                        onExits.Add(Side.Top);
                    }
                    else if (entrance == Side.Left || entrance == Side.Right)
                    {
                        openSections.Add(Section.Manifold);
                        offSections.Add(Section.Inlet);
                        offSections.Add(Section.Component);
                        offExits.Add(Side.Top);
                        openExits.Add(OppositeSide(entrance));
                    }
                }
                    break;
                // The same table as LLIOMI.
                case SSVFunctionality.LLIOMO:
                {
                    if (entrance == Side.Bottom)
                    {
                        openSections.Add(Section.Inlet);
                        openSections.Add(Section.Component);
                        onSections.Add(Section.Outlet);
                        offSections.Add(Section.Manifold);
                        offExits.Add(Side.Left);
                        offExits.Add(Side.Right);
                        onExits.Add(Side.Top);
                    }
                    else if (entrance == Side.Top)
                    {
                        openSections.Add(Section.Outlet);
                        onSections.Add(Section.Component);
                        onSections.Add(Section.Inlet);
                        onExits.Add(Side.Bottom);
                    }
                    else if (entrance == Side.Left || entrance == Side.Right)
                    {
                        openSections.Add(Section.Manifold);
                        offSections.Add(Section.Inlet);
                        openSections.Add(Section.Component);
                        offExits.Add(Side.Bottom);
                        openExits.Add(OppositeSide(entrance));
                    }
                }
                    break;
                #endregion
                #region BLIV
                // Top holds Inlet, and it joins the left loop through Component and Outlet only
                // when on. The loop entry reaches Top when on. The side-to-side manifold run is
                // always open and reaches Component when off.
                case SSVFunctionality.BLIV:
                {
                    if (entrance == Side.Top)
                    {
                        openSections.Add(Section.Inlet);
                        onSections.Add(Section.Component);
                        onSections.Add(Section.Outlet);
                        onExits.Add(Side.SSVLoopLeft);
                    }
                    else if (entrance == Side.SSVLoopLeft)
                    {
                        openSections.Add(Section.Outlet);
                        onSections.Add(Section.Inlet);
                        onSections.Add(Section.Component);
                        onExits.Add(Side.Top);
                    }
                    else if (entrance == Side.Left || entrance == Side.Right)
                    {
                        openSections.Add(Section.Manifold);
                        offSections.Add(Section.Component);
                        openExits.Add(OppositeSide(entrance));
                    }
                }
                    break;
                // Same as BLIV mirrored: Bottom holds Inlet and the loop runs to the right
                // neighbour.
                case SSVFunctionality.BRIV:
                {
                    if (entrance == Side.Bottom)
                    {
                        openSections.Add(Section.Inlet);
                        onSections.Add(Section.Component);
                        onSections.Add(Section.Outlet);
                        onExits.Add(Side.SSVLoopRight);
                    }
                    else if (entrance == Side.SSVLoopRight)
                    {
                        openSections.Add(Section.Outlet);
                        onSections.Add(Section.Inlet);
                        onSections.Add(Section.Component);
                        onExits.Add(Side.Bottom);
                    }
                    else if (entrance == Side.Left || entrance == Side.Right)
                    {
                        openSections.Add(Section.Manifold);
                        offSections.Add(Section.Component);
                        openExits.Add(OppositeSide(entrance));
                    }
                }
                    break;
                #endregion
                #region RRIV
                // Same as BLIV with the loop on the right: Top holds Inlet and the exit is
                // SSVLoopRight.
                case SSVFunctionality.RRIV:
                {
                    if (entrance == Side.Top)
                    {
                        openSections.Add(Section.Inlet);
                        onSections.Add(Section.Component);
                        onSections.Add(Section.Outlet);
                        onExits.Add(Side.SSVLoopRight);
                    }
                    else if (entrance == Side.SSVLoopRight)
                    {
                        openSections.Add(Section.Outlet);
                        onSections.Add(Section.Inlet);
                        onSections.Add(Section.Component);
                        onExits.Add(Side.Top);
                    }
                    else if (entrance == Side.Left || entrance == Side.Right)
                    {
                        openSections.Add(Section.Manifold);
                        offSections.Add(Section.Component);
                        openExits.Add(OppositeSide(entrance));
                    }
                }
                    break;
                // Bottom holds Inlet and the loop runs to the left neighbour. Otherwise it follows
                // the BLIV pattern.
                case SSVFunctionality.RRIVR:
                {
                    if (entrance == Side.Bottom)
                    {
                        openSections.Add(Section.Inlet);
                        onSections.Add(Section.Component);
                        onSections.Add(Section.Outlet);
                        onExits.Add(Side.SSVLoopLeft);
                    }
                    else if (entrance == Side.SSVLoopLeft)
                    {
                        openSections.Add(Section.Outlet);
                        onSections.Add(Section.Inlet);
                        onSections.Add(Section.Component);
                        onExits.Add(Side.Bottom);
                    }
                    else if (entrance == Side.Left || entrance == Side.Right)
                    {
                        openSections.Add(Section.Manifold);
                        offSections.Add(Section.Component);
                        openExits.Add(OppositeSide(entrance));
                    }
                }
                    break;
                // Top holds Inlet and reaches both loop sides when on. Entering from one loop side
                // passes freely to the other loop side and reaches Top when on. The manifold run
                // is always open.
                case SSVFunctionality.RRIH:
                {
                    if (entrance == Side.Top)
                    {
                        openSections.Add(Section.Inlet);
                        onSections.Add(Section.Component);
                        onSections.Add(Section.Outlet);
                        onExits.Add(Side.SSVLoopRight);
                        onExits.Add(Side.SSVLoopLeft);
                    }
                    else if (entrance == Side.SSVLoopRight || entrance == Side.SSVLoopLeft)
                    {
                        openSections.Add(Section.Outlet);
                        onSections.Add(Section.Inlet);
                        onSections.Add(Section.Component);
                        onExits.Add(Side.Top);
                        openExits.Add(OppositeSide(entrance));
                    }
                    else if (entrance == Side.Left || entrance == Side.Right)
                    {
                        openSections.Add(Section.Manifold);
                        offSections.Add(Section.Component);
                        openExits.Add(OppositeSide(entrance));
                    }
                }
                    break;
                // Same as RRIH with Bottom holding Inlet.
                case SSVFunctionality.RRIHR:
                {
                    if (entrance == Side.Bottom)
                    {
                        openSections.Add(Section.Inlet);
                        onSections.Add(Section.Component);
                        onSections.Add(Section.Outlet);
                        onExits.Add(Side.SSVLoopLeft);
                        onExits.Add(Side.SSVLoopRight);
                    }
                    else if (entrance == Side.SSVLoopRight || entrance == Side.SSVLoopLeft)
                    {
                        openSections.Add(Section.Outlet);
                        onSections.Add(Section.Inlet);
                        onSections.Add(Section.Component);
                        onExits.Add(Side.Bottom);
                        openExits.Add(OppositeSide(entrance));
                    }
                    else if (entrance == Side.Left || entrance == Side.Right)
                    {
                        openSections.Add(Section.Manifold);
                        offSections.Add(Section.Component);
                        openExits.Add(OppositeSide(entrance));
                    }
                }
                    break;
                #endregion
                #region Diverter
                // Top holds Inlet, and it reaches Bottom and the left loop through Component and
                // Outlet when on. Bottom and the left loop always join each other freely through
                // Outlet. Both reach Top only when on.
                case SSVFunctionality.Diverter:
                {
                    if (entrance == Side.Top)
                    {
                        openSections.Add(Section.Inlet);
                        onSections.Add(Section.Component);
                        onSections.Add(Section.Outlet);
                        onExits.Add(Side.SSVLoopLeft);
                        onExits.Add(Side.Bottom);
                    }
                    else if (entrance == Side.Bottom)
                    {
                        openSections.Add(Section.Outlet);
                        onSections.Add(Section.Component);
                        onSections.Add(Section.Inlet);
                        openExits.Add(Side.SSVLoopLeft);
                        onExits.Add(Side.Top);
                    }
                    else if (entrance == Side.SSVLoopLeft)
                    {
                        openSections.Add(Section.Outlet);
                        onSections.Add(Section.Inlet);
                        onSections.Add(Section.Component);
                        onExits.Add(Side.Top);
                        openExits.Add(Side.Bottom);
                    }
                    else if (entrance == Side.Left || entrance == Side.Right)
                    {
                        openSections.Add(Section.Manifold);
                        offSections.Add(Section.Component);
                        openExits.Add(OppositeSide(entrance));
                    }
                }
                    break;
                // Mirror of Diverter: Bottom holds Inlet, while Top and the right loop join freely
                // through Outlet.
                case SSVFunctionality.DiverterRight:
                {
                    if (entrance == Side.Bottom)
                    {
                        openSections.Add(Section.Inlet);
                        onSections.Add(Section.Component);
                        onSections.Add(Section.Outlet);
                        onExits.Add(Side.SSVLoopRight);
                        onExits.Add(Side.Top);
                    }
                    else if (entrance == Side.Top)
                    {
                        openSections.Add(Section.Outlet);
                        onSections.Add(Section.Component);
                        onSections.Add(Section.Inlet);
                        openExits.Add(Side.SSVLoopRight);
                        onExits.Add(Side.Bottom);
                    }
                    else if (entrance == Side.SSVLoopRight)
                    {
                        openSections.Add(Section.Outlet);
                        onSections.Add(Section.Inlet);
                        onSections.Add(Section.Component);
                        onExits.Add(Side.Bottom);
                        openExits.Add(Side.Top);
                    }
                    else if (entrance == Side.Left || entrance == Side.Right)
                    {
                        openSections.Add(Section.Manifold);
                        offSections.Add(Section.Component);
                        openExits.Add(OppositeSide(entrance));
                    }
                }
                    break;
                #endregion
                #region Pressure Test
                // Top holds Inlet and reaches both loops and Bottom when on. A Bottom entry
                // reaches both loops and Top when on. A loop entry passes freely to Bottom and to
                // the other loop, and reaches Top when on. The manifold run is always open.
                case SSVFunctionality.PressureTestLeft:
                {
                    if (entrance == Side.Top)
                    {
                        openSections.Add(Section.Inlet);
                        onSections.Add(Section.Component);
                        onSections.Add(Section.Outlet);
                        onExits.Add(Side.SSVLoopRight);
                        onExits.Add(Side.SSVLoopLeft);
                        onExits.Add(Side.Bottom);
                    }
                    if (entrance == Side.Bottom)
                    {
                        openSections.Add(Section.Outlet);
                        onSections.Add(Section.Component);
                        onSections.Add(Section.Inlet);
                        onExits.Add(Side.SSVLoopRight);
                        onExits.Add(Side.SSVLoopLeft);
                        onExits.Add(Side.Top);
                    }
                    else if (entrance == Side.SSVLoopRight || entrance == Side.SSVLoopLeft)
                    {
                        openSections.Add(Section.Outlet);
                        onSections.Add(Section.Inlet);
                        onSections.Add(Section.Component);
                        onExits.Add(Side.Top);
                        openExits.Add(Side.Bottom);
                        openExits.Add(OppositeSide(entrance));
                    }
                    else if (entrance == Side.Left || entrance == Side.Right)
                    {
                        openSections.Add(Section.Manifold);
                        offSections.Add(Section.Component);
                        openExits.Add(OppositeSide(entrance));
                    }
                }
                    break;
                // Same shape as PressureTestLeft with Top and Bottom swapped: Bottom holds Inlet,
                // and a loop entry passes freely to Top.
                case SSVFunctionality.PressureTest:
                {
                    if (entrance == Side.Bottom)
                    {
                        openSections.Add(Section.Inlet);
                        onSections.Add(Section.Component);
                        onSections.Add(Section.Outlet);
                        onExits.Add(Side.SSVLoopRight);
                        onExits.Add(Side.SSVLoopLeft);
                        onExits.Add(Side.Top);
                    }
                    if (entrance == Side.Top)
                    {
                        openSections.Add(Section.Outlet);
                        onSections.Add(Section.Component);
                        onSections.Add(Section.Inlet);
                        onExits.Add(Side.SSVLoopRight);
                        onExits.Add(Side.SSVLoopLeft);
                        onExits.Add(Side.Bottom);
                    }
                    else if (entrance == Side.SSVLoopRight || entrance == Side.SSVLoopLeft)
                    {
                        openSections.Add(Section.Outlet);
                        onSections.Add(Section.Inlet);
                        onSections.Add(Section.Component);
                        onExits.Add(Side.Bottom);
                        openExits.Add(Side.Top);
                        openExits.Add(OppositeSide(entrance));
                    }
                    else if (entrance == Side.Left || entrance == Side.Right)
                    {
                        openSections.Add(Section.Manifold);
                        offSections.Add(Section.Component);
                        openExits.Add(OppositeSide(entrance));
                    }
                }
                    break;
                #endregion
            }
        }

        /// <summary>
        /// Maps an exit side to the entrance side seen by the neighbour. Each physical side is
        /// paired with its opposite within its own family: plain, inline or SSV loop. This keeps an
        /// inline or loop link recognised on arrival.
        /// </summary>
        public static Side OppositeSide(Side side)
        {
            switch (side)
            {
                case Side.Left:
                    return Side.Right;
                case Side.Right:
                    return Side.Left;
                case Side.Top:
                    return Side.Bottom;
                case Side.Bottom:
                    return Side.Top;
                case Side.InlineTop:
                    return Side.InlineBottom;
                case Side.InlineBottom:
                    return Side.InlineTop;
                case Side.SSVLoopLeft:
                    return Side.SSVLoopRight;
                case Side.SSVLoopRight:
                    return Side.SSVLoopLeft;
            }

            // Any value not listed, including Side.None, maps to Bottom.
            return Side.Bottom;
        }

        /// <summary>
        /// Rewrites the list in place: every Left and Right entry is removed, and the given inline
        /// side is added once if anything was removed. Example: [Right, Left, Top] becomes [Top,
        /// InlineBottom]. The same list object is returned.
        /// </summary>
        private static List<Side> ReplaceLeftRightWithInline(List<Side> listToMod, Side replaceWith)
        {
            var didReplace = false;
            // Walks backwards so that RemoveAt never shifts an element that has not yet been
            // checked.
            for (var i = listToMod.Count-1; i >= 0; i--)
            {
                if (listToMod[i] == Side.Left || listToMod[i] == Side.Right)
                {
                    listToMod.RemoveAt(i);
                    didReplace = true;
                }
            }

            // Added once, so two side exits collapse into a single inline exit and the cell below
            // is entered only once.
            if (didReplace)
            {
                listToMod.Add(replaceWith);    
            }
            
            return listToMod;
        }


        /// <summary>
        /// Returns the neighbour on the given side, or null past the grid's edge. Rows and columns
        /// are numbered from 1 up to Rows and Columns. Loop sides resolve like plain Left and
        /// Right, and inline sides like Top and Bottom. Example: from row 3, column 2, looking Left
        /// gives the cell at row 3, column 1, and looking Left from column 1 gives null.
        /// </summary>
        public static SchematicCell GetAdjacentCell(SchematicCell cell, Side directionToLook)
        {
            switch (directionToLook)
            {
                case Side.SSVLoopLeft:
                case Side.Left:
                    // Column 1 is the leftmost column, so there is nothing to the left.
                    if (cell.Column == 1)
                    {
                        return null;
                    }
                    // The grid returns a general cell. The `as` cast yields null for anything that
                    // is not a SchematicCell.
                    return cell.ParentGrid.Cell(cell.Row, cell.Column - 1) as SchematicCell;
                case Side.InlineTop:
                case Side.Top:
                    if (cell.Row == 1)
                    {
                        return null;
                    }
                    return cell.ParentGrid.Cell(cell.Row - 1, cell.Column) as SchematicCell;
                
                case Side.SSVLoopRight:
                case Side.Right:
                    // Column equal to Columns is the rightmost column, so there is nothing to the
                    // right.
                    if (cell.Column == cell.ParentGrid.Columns)
                    {
                        return null;
                    }
                    return cell.ParentGrid.Cell(cell.Row, cell.Column + 1) as SchematicCell;
                
                case Side.InlineBottom:
                case Side.Bottom:
                    if (cell.Row == cell.ParentGrid.Rows)
                    {
                        return null;
                    }
                    return cell.ParentGrid.Cell(cell.Row + 1, cell.Column) as SchematicCell;
                   
            }
            // Side.None and any unlisted side have no neighbour.
            return null;
        }

        /// <summary>
        /// Three-cell form of the check. It works out the side of `cell` that the route enters
        /// from, and the side it would leave by, then defers to the side-based overload. With no
        /// previous cell, the entrance is None, so only kinds that answer None (the SIV kinds)
        /// offer exits.
        /// </summary>
        public static bool CanGoDirection(SchematicCell prevCell, SchematicCell cell, SchematicCell nextCell)
        {
            var entrance = Side.None;
            // IsCellAdjacent reports the direction from prevCell to cell. That direction is
            // flipped to get the side of cell the route comes in on.
            if (prevCell != null)
            {
                // ENTRANCE
                IsCellAdjacent(prevCell, cell, ref entrance);
                // Example: prevCell at row 2, column 3 and cell at row 2, column 4. The direction
                // is Right, so the entrance is Left.
                entrance = OppositeSide(entrance);
            }

            // EXIT
            var exit = Side.None;
            // Direction from cell to nextCell. If the two are not neighbours, it stays None, and
            // no exit list matches None.
            IsCellAdjacent(cell, nextCell, ref exit);  
            

            return CanGoDirection(cell, entrance, exit);
        }

        /// <summary>
        /// Answers whether the route may leave cell toward directionToGo, given the entrance,
        /// without marking anything. The exit must appear in any of the open, on or off lists, so
        /// the cell's current state is ignored. The neighbour on that side must also respond to
        /// being entered from the facing side.
        /// </summary>
        public static bool CanGoDirection(SchematicCell cell, Side entrance, Side directionToGo)
        {
            var openSections = new List<Section>();
            var onSections = new List<Section>();
            var offSections = new List<Section>();
            var openExits = new List<Side>();
            var onExits = new List<Side>();
            var offExits = new List<Side>();
            // CELL FACTS
            if (entrance == Side.Left)
            {
                // A plain side entry is also tried as the matching loop entry. Both results are
                // added to the same lists, so an SSV cell whose loop arrives from that neighbour
                // still counts.
                SetCell(cell, entrance, openSections, onSections, offSections, openExits, onExits, offExits);
                SetCell(cell, Side.SSVLoopLeft, openSections, onSections, offSections, openExits, onExits, offExits);
            }
            else if (entrance == Side.Right)
            {
                SetCell(cell, entrance, openSections, onSections, offSections, openExits, onExits, offExits);
                SetCell(cell, Side.SSVLoopRight, openSections, onSections, offSections, openExits, onExits, offExits);
            }
            else
            {
                SetCell(cell, entrance, openSections, onSections, offSections, openExits, onExits, offExits);
            }

            // Set when any exit list holds the wanted direction. DirectionsAreTheSame lets Left
            // match SSVLoopLeft and Right match SSVLoopRight. Inline sides are not matched to Top
            // or Bottom.
            var existsInAnyExitList = false;

            
            // All three exit lists are searched, so an exit that needs the on state or the off
            // state counts the same as an open one.
            foreach (var openExit in openExits)
            {
                if(DirectionsAreTheSame(openExit, directionToGo))
                {
                    existsInAnyExitList = true;
                }
            }

            foreach (var onExit in onExits)
            {
                if (DirectionsAreTheSame(onExit, directionToGo))
                {
                    existsInAnyExitList = true;
                }
            }

            foreach (var offExit in offExits)
            {
                if (DirectionsAreTheSame(offExit, directionToGo))
                {
                    existsInAnyExitList = true;
                }
            }

            // The cell has no route toward that side for this entrance.
            if (!existsInAnyExitList)
            {
                return false;
            }

            // The lists are replaced rather than cleared before the neighbour is read, because
            // SetCell only appends. Reusing them would let the first cell's entries count as the
            // neighbour's.
            openSections = new List<Section>();
            onSections = new List<Section>();
            offSections = new List<Section>();
            openExits = new List<Side>();
            onExits = new List<Side>();
            offExits = new List<Side>();

            // CHECK NEXT CELL
            var nextCell = GetAdjacentCell(cell, directionToGo);
            // Past the grid edge there is no neighbour, so the direction is refused.
            if (nextCell == null)
            {
                return false;
            }

            // The neighbour is entered from the facing side. For a Left or Right entry, the
            // matching loop entry is tried as well, as for the first cell.
            var nextEntrance = OppositeSide(directionToGo);
            if (nextEntrance == Side.Left)
            {
                SetCell(nextCell, nextEntrance, openSections, onSections, offSections, openExits, onExits, offExits);
                SetCell(nextCell, Side.SSVLoopLeft, openSections, onSections, offSections, openExits, onExits, offExits);
            }
            else if (nextEntrance == Side.Right)
            {
                SetCell(nextCell, nextEntrance, openSections, onSections, offSections, openExits, onExits, offExits);
                SetCell(nextCell, Side.SSVLoopRight, openSections, onSections, offSections, openExits, onExits, offExits);
            }
            else
            {
                SetCell(nextCell, nextEntrance, openSections, onSections, offSections, openExits, onExits, offExits);
            }

            // Any section or exit at all means the neighbour accepts flow from this side. A
            // neighbour whose table adds nothing for this entrance refuses it.
            return openSections.Count > 0 || onSections.Count > 0 || offSections.Count > 0 || openExits.Count > 0 || onExits.Count > 0 || offExits.Count > 0;

        }

        /// <summary>
        /// Treats a plain side and the loop side on the same edge as one direction. For example,
        /// Left and SSVLoopLeft match, but Left and SSVLoopRight do not. Every other pair matches
        /// only when equal.
        /// </summary>
        public static bool DirectionsAreTheSame(Side dir1, Side dir2)
        {
            if (dir1 == dir2)
            {
                return true;
            }
            if ((dir1 == Side.Left || dir1 == Side.SSVLoopLeft) && (dir2 == Side.Left || dir2 == Side.SSVLoopLeft))
            {
                return true;
            }
            if ((dir1 == Side.Right || dir1 == Side.SSVLoopRight) && (dir2 == Side.Right || dir2 == Side.SSVLoopRight))
            {
                return true;
            }
            return false;
        }


        /// <summary>
        /// Finds which side of prevCell currentCell lies on. The result is written to direction,
        /// and the return value tells whether the cells are adjacent. When they are not, direction
        /// is left as it was passed in. Callers in this class rely on that, starting from
        /// Side.None.
        /// </summary>
        public static bool IsCellAdjacent(SchematicCell prevCell, SchematicCell currentCell, ref Side direction)
        {
            var isAdjacent = false;
            // Sides are tried in the order Top, Bottom, Left, Right, and the first match wins.
            if (Equals(GetAdjacentCell(prevCell, Side.Top), currentCell))
            {
                isAdjacent = true;
                direction = Side.Top;
            }
            else if (Equals(GetAdjacentCell(prevCell, Side.Bottom), currentCell))
            {
                isAdjacent = true;
                direction = Side.Bottom;
            }
            else if (Equals(GetAdjacentCell(prevCell, Side.Left), currentCell))
            {
                isAdjacent = true;
                direction = Side.Left;
            }
            else if (Equals(GetAdjacentCell(prevCell, Side.Right), currentCell))
            {
                isAdjacent = true;
                direction = Side.Right;
            }

            return isAdjacent;
            
        }




    }
}
