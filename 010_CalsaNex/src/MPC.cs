/*
 * Validates a grid schematic and turns it into a positioned parts list. DetermineParts is the only
 * public entry apart from ClearValidation. It resets the seal id, clears the parts list and every
 * cell's validity, and runs the IO and SSV neighbour checks. It then walks the grid several times,
 * one pass each for cradles, substrates, manifolds, parallel manifolds and components, and each
 * pass appends Part entries through AddToPartsListXML, which fills in catalog data from
 * App.ComponentManager.XParts. Every check only ever sets a cell's Valid to false and appends a
 * reason, so the order of the passes changes the order of reasons and parts but not whether a cell
 * ends up invalid.
 */
using CalsaNexInterfaces;
using System.Data;
using System;
using System.Linq;
using System.Text;
using System.Windows.Controls;
using System.Xml.Linq;
using System.Windows;

namespace CalsaNex
{
    /// <summary>
    /// Stateless between runs apart from m_sealID, which DetermineParts recomputes at the start of
    /// every run; all results are written into the SchematicGrid that is passed in.
    /// </summary>
    public class MPC
    {
        /// <summary>
        /// Used in this class as the row pitch for Y: a part in row r is centred at (r − 1) × 1.53
        /// + 0.765, so row 3 gives 3.825.
        /// </summary>
        private const double StickUnit = 1.53;                  //X-axis building block (Length of each grid position in MPC)
        /// <summary>
        /// Used in this class as the column pitch for X: column c is centred at (c − 1) × 1.6 +
        /// 0.8, so column 3 gives 4.0.
        /// </summary>
        private const double ManifoldUnit = 1.6;                //Z-axis building block (Length of manifold position)
        /// <summary>
        /// DefineCradle subtracts this from the row's top edge to place the channel and its first
        /// foot, and adds it back when it places support feet.
        /// </summary>
        private const double ChannelOverhangForLockdown = 0.535;//position of the Y coordinate of the channel for substrate locations
        private const double MountingFootToChannelY = .5;       //distance from mounting foot center to where the substrate will connect
        /// <summary>
        /// Z for substrate channels, the manifold body and the parallel manifold body; mounting,
        /// spacer and support feet themselves are placed at Z = 0.
        /// </summary>
        private const double MountingFootHeight = 0.625;
        private const double CradleHeight = .52;
        /// <summary>
        /// Offset along Y from a substrate's centre to its side port. A Side start adds it, and the
        /// Center-to-Side case subtracts it from the far end.
        /// </summary>
        private const double PortDistance = 0.305;
        /// <summary>
        /// Which port a substrate end uses; DefineSubstrate turns the start/end pair into an id
        /// suffix, a Y shift and an angle. SideOrCenter is resolved from the cell's TopPort before
        /// use, and IOWeldment replaces the whole id with an IO fitting id.
        /// </summary>
        private enum SubstratePort { None, Side, Center, SideOrCenter, FarSide, CenterAndManifold, Manifold, IOWeldment };
        /// <summary>
        /// Seal part id used for every manifold position and every component's seals;
        /// DetermineParts sets it before any part is added, so the value never leaks between runs.
        /// </summary>
        private string m_sealID = "ORING";
        /// <summary>
        /// End block of a cradle. None leaves that end without a block and is used for the cradle
        /// that follows a spacer foot, so the two cradles share the spacer.
        /// </summary>
        private enum MountingBlockType { None, MountingFoot, SpacerFoot, SupportFoot };
       
        /// <summary>
        /// Runs the whole pipeline in a fixed order and returns true only when no cell was marked
        /// invalid by any step. Validation runs before part generation, but the generation passes
        /// also add reasons, so the result covers both.
        /// </summary>
        public bool DetermineParts(SchematicGrid grid)
        {
            // Any seal material other than the one resource value falls back to the plain ORING
            // id.
            if(grid.SealMaterial == Properties.Resources.ORingKalrez)
            {
                m_sealID = "ORING-KALREZ";
            }
            else
            {
                m_sealID = "ORING";
            }

            // Without this, repeated runs would append a second copy of every part.
            grid.PartsList.Clear();
            // All later steps only set Valid to false and append reasons, so everything must be
            // reset to valid first or reasons from the previous run would persist.
            ClearValidation(grid);
            // Both validators run before any part is built, and the passes that follow neither
            // read nor reset the flags they set.
            ValidateIOInterference(grid);
            ValidateSSVConditions(grid);
            // Cradles are built first, so channel and foot entries precede the substrates in the
            // parts list.
            DetermineCradles(grid);

            DetermineSubstrates(grid);

            DetermineManifolds(grid);

            DetermineParallelManifolds(grid);

            DetermineComponents(grid);
            // Runs only after every part has been added, because it works from the finished grid.
            BOM.DoBOM(grid);
            // Equivalent to no cell having Valid == false; it counts invalid flags set by every
            // step above, including the missing-PN check in DetermineComponents.
            return grid.SchematicCells.Where(c => c.Valid == false).Count() == 0;
        }

        /// <summary>
        /// Always returns true; it exists for the reset side effect on every cell.
        /// </summary>
        public bool ClearValidation(SchematicGrid grid)
        {
            foreach (SchematicCell cell in grid.SchematicCells)
            {
                cell.Valid = true;
                cell.InvalidReasons.Clear();
            }
            return true;
        }

        #region Substrates

        /// <summary>
        /// Walks each column top to bottom and pairs each cell with the one directly below. The
        /// cell's functionality picks the start port and whether it connects downward, and
        /// DefineWithAdjacent then validates the pair or emits the joining substrate.
        /// Functionalities with no case here (FlowNetwork, Channel and others) add nothing from
        /// their own cell; Channel cells are reached from the cell above through ProcessSpoolChain.
        /// </summary>
        private bool DetermineSubstrates(SchematicGrid grid)
        {

            SchematicCell cell = null;
            SchematicCell downCell = null;
            // row and col are passed by ref below, but DefineWithAdjacent never reassigns them, so
            // this loop still visits every cell exactly once.
            for (int col = 1; col <= grid.Columns; col++)
            {
                for (int row = 1; row <= grid.Rows; row++)
                {
                    cell = grid.Cell(row, col) as SchematicCell;
                    // On the bottom row there is no cell below. DefineWithAdjacent then treats the
                    // neighbour as Empty, which invalidates a connecting cell and accepts a
                    // non-connecting one.
                    if (row == grid.Rows)
                        downCell = null;
                    else
                        downCell = grid.Cell(row + 1, col) as SchematicCell;

                    // The bool passed as the last argument says whether this cell feeds the cell
                    // below. Passing false skips substrate creation and only checks that the cell
                    // below does not expect an inflow.
                    switch (cell.Functionality)
                    {
                        case Schem.TeeW:
                        case Schem.TeeW_V:
                        case Schem.TeeW_N_O:
                            // A dropdown substrate is added at the same cell regardless of what
                            // DefineWithAdjacent decided, so an invalid pairing still produces the
                            // dropdown part.
                            DefineWithAdjacent(grid, cell, downCell, ref row, ref col, SubstratePort.None, false);
                            DefineDropDown(grid, row, col, false);
                            break;
                        case Schem.TeeW_Orifice:
                        case Schem.TeeW_Orifice_V:
                        case Schem.TeeW_Orifice_N_O:
                            DefineWithAdjacent(grid, cell, downCell, ref row, ref col, SubstratePort.Side, true);
                            DefineDropDown(grid, row, col, false);
                            break;
                        case Schem.ControlValveW:
                        case Schem.ControlValveW_V:
                        case Schem.ControlValveW_N_O:
                            DefineWithAdjacent(grid, cell, downCell, ref row, ref col, SubstratePort.Manifold, true);
                            break;
                        case Schem.Empty:
                            DefineWithAdjacent(grid, cell, downCell, ref row, ref col, SubstratePort.None, false);
                            break;
                        case Schem.Regulator_W:
                            DefineWithAdjacent(grid, cell, downCell, ref row, ref col, SubstratePort.Center, true);
                            break;
                        case Schem.Plug:
                            DefineWithAdjacent(grid, cell, downCell, ref row, ref col, SubstratePort.None, false);
                            break;
                        case Schem.TPort_Purge:
                        case Schem.TPort_Purge_V:
                        case Schem.TPort_Purge_N_O:
                            DefineWithAdjacent(grid, cell, downCell, ref row, ref col, SubstratePort.None, false);
                            DefineDropDown(grid, row, col, false);
                            break;
                        case Schem.IO_TopOutlet:
                            DefineWithAdjacent(grid, cell, downCell, ref row, ref col, SubstratePort.IOWeldment, true);
                            break;
                        case Schem.IO_OutletRight:
                            DefineWithAdjacent(grid, cell, downCell, ref row, ref col, SubstratePort.None, false);
                            break;
                        case Schem.IO_OutletLeft:
                            DefineWithAdjacent(grid, cell, downCell, ref row, ref col, SubstratePort.None, false);
                            break;
                        case Schem.IO_FarSide:
                            DefineWithAdjacent(grid, cell, downCell, ref row, ref col, SubstratePort.None, false);
                            break;
                        case Schem.SafetyValveW_LeftPort_Normal:
                            DefineWithAdjacent(grid, cell, downCell, ref row, ref col, SubstratePort.SideOrCenter, true);
                            break;
                        case Schem.SafetyValveW_RightPort_Normal:
                            DefineWithAdjacent(grid, cell, downCell, ref row, ref col, SubstratePort.SideOrCenter, true);
                            break;
                        case Schem.AreaFlowW:
                            DefineWithAdjacent(grid, cell, downCell, ref row, ref col, SubstratePort.None, false);
                            DefineDropDown(grid, row, col, true);
                            break;
                        case Schem.ManualOutletWithHWImmersible:
                            // All positions of a multi-position group read their settings from the
                            // MCRoot cell. The group covers root.Row through root.Row + Positions
                            // − 1 in this column.
                            SchematicCell root = grid.Cell(cell.MCRoot.Row, cell.MCRoot.Column) as SchematicCell;
                            // The root position gets a dropdown only when the group's upstream
                            // part is a control valve variant; other positions get one only at the
                            // last row and only when the downstream part is a manual outlet valve
                            // variant.
                            if (cell.IsMCRoot)
                            {
                                if (root.MCUpstreamFunctionality == Schem.ControlValveW_V ||
                                    root.MCUpstreamFunctionality == Schem.ControlValveW_N_O ||
                                    root.MCUpstreamFunctionality == Schem.ControlValveW)
                                {
                                    DefineDropDown(grid, row, col, false);
                                }
                            }
                            else
                            {
                                // Worked case: a root at row 4 with Positions 3 spans rows 4 to 6,
                                // so only row 6 satisfies this test.
                                if (row == root.Row + root.Positions - 1)
                                {
                                    // last position, before manifold
                                    if (root.MCDownstreamFunctionality == Schem.ManualOutletValveW_V ||
                                        root.MCDownstreamFunctionality == Schem.ManualOutletValveW_N_O || 
                                        root.MCDownstreamFunctionality == Schem.ManualOutletValveW )
                                    {
                                        DefineDropDown(grid, row, col, false);
                                    }
                                }
                            }

                            // Only the last position of the group connects downward; the middle
                            // positions emit no substrate and are not checked against their
                            // neighbour.
                            if (row == root.Row + root.Positions - 1)
                            {
                                // last position, before manifold
                                switch (root.MCDownstreamFunctionality)
                                {
                                    case Schem.Channel:
                                        // With a Channel downstream, the start port comes from the
                                        // root's MCUpstreamPort. NA maps to FarSide, and any other
                                        // port value emits nothing.
                                        switch (root.MCUpstreamPort)
                                        {
                                            case Port.NA:
                                                DefineWithAdjacent(grid, cell, downCell, ref row, ref col, SubstratePort.FarSide, true);
                                                break;
                                            case Port.SideFlowPath:
                                                DefineWithAdjacent(grid, cell, downCell, ref row, ref col, SubstratePort.Side, true);
                                                break;
                                            case Port.CenterFlowPath:
                                                DefineWithAdjacent(grid, cell, downCell, ref row, ref col, SubstratePort.Center, true);
                                                break;
                                            default:
                                                break;
                                        }
                                        break;
                                    case Schem.ControlValveW:
                                    case Schem.ControlValveW_V:
                                    case Schem.ControlValveW_N_O:
                                        DefineWithAdjacent(grid, cell, downCell, ref row, ref col, SubstratePort.None, false);
                                        break;
                                    case Schem.Connector:
                                    case Schem.Connector_V:
                                    case Schem.Connector_N_O:
                                        DefineWithAdjacent(grid, cell, downCell, ref row, ref col, SubstratePort.CenterAndManifold, true);
                                        break;
                                    case Schem.ManualOutletValveW:
                                    case Schem.ManualOutletValveW_V:
                                    case Schem.ManualOutletValveW_N_O:
                                        DefineWithAdjacent(grid, cell, downCell, ref row, ref col, SubstratePort.None, false);
                                        break;
                                    default:
                                        break;
                                }
                            }
                            break;
                        case Schem.ReducingTeeW:
                        case Schem.ReducingTeeW_V:
                        case Schem.ReducingTeeW_N_O:
                            DefineWithAdjacent(grid, cell, downCell, ref row, ref col, SubstratePort.Side, true);
                            DefineDropDown(grid, row, col, false);
                            break;
                        // The SSV mode, not the cell functionality, picks the start port. Modes
                        // with no case here, such as Bor_UnPressure_R_S, add nothing from this
                        // cell.
                        case Schem.SSV:
                            switch (cell.GetSSVFunctionality())
                            {
                                case SSVFunctionality.SSV_0_2_3_Way_N_O:
                                case SSVFunctionality.SSV_0_2_3_Way_N_O_V_Unpressed:
                                case SSVFunctionality.SSV_0_2_3_Way_N_O_PneumaticClosed:
                                case SSVFunctionality.FourWayValveW:
                                    DefineWithAdjacent(grid, cell, downCell, ref row, ref col, SubstratePort.None, false);
                                    break;
                                case SSVFunctionality.SSV_0_2_3_Way_N_O_VATRV_Unpressed:
                                case SSVFunctionality.SSV_0_2_3_Way_N_O_VATRV_PneumaticClosed:
                                case SSVFunctionality.VatRV_W_And_Normally_Open_Valve_None_Unpressed:
                                case SSVFunctionality.VatRV_W_And_Normally_Open_Valve_None_PneumaticClosed:
                                    DefineWithAdjacent(grid, cell, downCell, ref row, ref col, SubstratePort.Side, true);
                                    break;
                                case SSVFunctionality.SSV_0_2_3_Way_N_C:
                                case SSVFunctionality.SSV_0_2_3_Way_N_C_V_Unpressed:
                                case SSVFunctionality.SSV_0_2_3_Way_N_C_PneumaticClosed:
                                case SSVFunctionality.PNP_Coil_FourWayValveW:
                                    DefineWithAdjacent(grid, cell, downCell, ref row, ref col, SubstratePort.Side, true);
                                    break;
                                case SSVFunctionality.SSV_0_2_3_Way_N_C_VATRV_Unpressed:
                                case SSVFunctionality.SSV_0_2_3_Way_N_C_VATRV_PneumaticClosed:
                                case SSVFunctionality.VatRV_W_And_Normally_Closed_Valve_None_Unpressed:
                                case SSVFunctionality.VatRV_W_And_Normally_Closed_Valve_None_PneumaticClosed:                               
                                    DefineWithAdjacent(grid, cell, downCell, ref row, ref col, SubstratePort.Side, true);
                                    break;
                                case SSVFunctionality.NoFlow_R_S:
                                case SSVFunctionality.UnPressure_P_R:
                                case SSVFunctionality.UnPressure_P_S:
                                case SSVFunctionality.Bor_NoFlow_R_S:
                                case SSVFunctionality.Bor_UnPressure_P_S:
                                case SSVFunctionality.Bor_NoFlow_Sp_S:
                                case SSVFunctionality.Bor_UnPressure_Sp_S:
                                case SSVFunctionality.Bor_NoFlow_P_S:
                                    DefineWithAdjacent(grid, cell, downCell, ref row, ref col, SubstratePort.None, false);
                                    break;
                            }
                            break;
                        case Schem.ConnectorWithOrifice:
                        case Schem.ConnectorWithOrifice_V:
                        case Schem.ConnectorWithOrifice_N_O:
                            DefineWithAdjacent(grid, cell, downCell, ref row, ref col, SubstratePort.CenterAndManifold, true);
                            break;
                        case Schem.ManualInletValveW:
                        case Schem.ManualInletValveW_V:
                        case Schem.ManualInletValveW_N_O:
                            DefineWithAdjacent(grid, cell, downCell, ref row, ref col, SubstratePort.Side, true);
                            DefineDropDown(grid, row, col, false);
                            break;
                        case Schem.Connector:
                        case Schem.Connector_V:
                        case Schem.Connector_N_O:
                            DefineWithAdjacent(grid, cell, downCell, ref row, ref col, SubstratePort.Side, true);
                            break;
                        case Schem.WeldImmersible:
                        case Schem.WeldImmersible_V:
                        case Schem.WeldImmersible_N_O:
                            DefineWithAdjacent(grid, cell, downCell, ref row, ref col, SubstratePort.Side, true);
                            break;
                        case Schem.ManualOutletValveW:
                        case Schem.ManualOutletValveW_V:
                        case Schem.ManualOutletValveW_N_O:
                            DefineWithAdjacent(grid, cell, downCell, ref row, ref col, SubstratePort.None, false);
                            break;
                    }
                }
            }
            return true;
        }

        /// <summary>
        /// Flags the upper cell of the pair, not the one below; every caller passes the cell whose
        /// downward connection failed.
        /// </summary>
        private void CellBelowInvalid(SchematicCell cell)
        {
            cell.InvalidReasons.Add(Properties.Resources.ValidationFunctionalityNotValidWithCellBelow);
            cell.Valid = false;
        }
        /// <summary>
        /// Decides what the pair (cell, downCell) needs. If the cell feeds downward, the below
        /// cell's functionality either picks the end port for DefineSubstrate, is accepted without
        /// a part, is rejected, or starts a spool chain. If it does not feed downward, the switch
        /// only checks that the cell below does not need an inflow from above. Functionalities
        /// without a case in either switch are accepted silently.
        /// </summary>
        private void DefineWithAdjacent(SchematicGrid grid, SchematicCell cell, SchematicCell downCell, ref int row, ref int col, SubstratePort startPort, bool cellAboveConnectsToThisCell)
        {
            // A missing cell below (bottom row) is treated exactly like an Empty cell.
            Schem downFunc = downCell == null ? Schem.Empty : downCell.Functionality;
            
            // Flag set from the caller's table: true means the upper cell has a port facing down
            // that needs a mating substrate.
            if (cellAboveConnectsToThisCell)
            {
                switch (downFunc)
                {
                    // These below functionalities accept the connection without this method adding
                    // a substrate part.
                    case Schem.FlowNetwork:
                    case Schem.FlowNetwork_V:

                    case Schem.NCheckValve_V_W:
                    case Schem.NCheckValve_N_O_W:

                    case Schem.Check_Relief_Valve_W:
                    case Schem.Check_Relief_Valve_W_V:

                    case Schem.BackPressure_W:
                    case Schem.BackPressure_W_V:

                    case Schem.DualRegulator_W:
                    case Schem.DualRegulator_W_V:
                    case Schem.DualRegulator_N_C_W:
                    case Schem.VCheckValveW_NormalOpen:

                    case Schem.NCheckValveWithOrifice_W:
                    case Schem.VCheckValveWithOrifice_W:

                    case Schem.WeldValve_W:
                    case Schem.VWeldValve_W:

                    case Schem.IsolationValve_Left:
                    case Schem.IsolationValve_Right:

                    case Schem.DualRegulator_W_V_Normal:
                    case Schem.DualRegulator_W_N_O_Normal:
                        // valid
                        break;
                    case Schem.TeeW:
                    case Schem.TeeW_V:
                    case Schem.TeeW_N_O:
                        DefineSubstrate(grid, cell, downCell, startPort, SubstratePort.Side);
                        break;
                    case Schem.TeeW_Orifice:
                    case Schem.TeeW_Orifice_V:
                    case Schem.TeeW_Orifice_N_O:
                        CellBelowInvalid(cell);
                        break;
                    case Schem.ControlValveW:
                    case Schem.ControlValveW_V:
                    case Schem.ControlValveW_N_O:
                        CellBelowInvalid(cell);
                        break;
                    case Schem.Empty:
                        CellBelowInvalid(cell);
                        break;
                    case Schem.Regulator_W:
                        CellBelowInvalid(cell);
                        break;
                    case Schem.Plug:
                        DefineSubstrate(grid, cell, downCell, startPort, SubstratePort.Center);
                        break;
                    case Schem.TPort_Purge:
                    case Schem.TPort_Purge_V:
                    case Schem.TPort_Purge_N_O:
                        CellBelowInvalid(cell);
                        break;
                    case Schem.IO_TopOutlet:
                        CellBelowInvalid(cell);
                        break;
                    case Schem.IO_OutletRight:
                        CellBelowInvalid(cell);
                        break;
                    case Schem.IO_OutletLeft:
                        CellBelowInvalid(cell);
                        break;
                    case Schem.IO_FarSide:
                        DefineSubstrate(grid, cell, downCell, startPort, SubstratePort.IOWeldment);
                        break;
                    case Schem.SafetyValveW_LeftPort_Normal:
                        DefineSubstrate(grid, cell, downCell, startPort, SubstratePort.SideOrCenter);
                        break;
                    case Schem.SafetyValveW_RightPort_Normal:
                        DefineSubstrate(grid, cell, downCell, startPort, SubstratePort.SideOrCenter);
                        break;
                    case Schem.AreaFlowW:
                        CellBelowInvalid(cell);
                        break;
                    case Schem.ManualOutletWithHWImmersible:
                        // downCell cannot be null here, because a null neighbour maps to Empty and
                        // never reaches this case. The check uses the below group's upstream
                        // setting, not its own functionality.
                        Schem rootDownFunc = downCell.MCUpstreamFunctionality;
                        switch (rootDownFunc)
                        {
                            case Schem.AreaFlowW:
                            case Schem.NCheckValveWithOrifice_W:
                            case Schem.VCheckValveWithOrifice_W:
                            case Schem.WeldValve_W:
                            case Schem.VWeldValve_W:
                                // valid
                                break;
                            case Schem.Channel:
                                switch (downCell.MCUpstreamPort)
                                {
                                    case Port.SideFlowPath:
                                        // valid
                                        break;
                                    case Port.NA:
                                        DefineSubstrate(grid, cell, downCell, startPort, SubstratePort.Side);
                                        break;
                                    case Port.CenterFlowPath:
                                        DefineSubstrate(grid, cell, downCell, startPort, SubstratePort.Center);
                                        break;
                                    default:
                                        break;
                                }
                                break;
                            case Schem.ControlValveW:
                            case Schem.ControlValveW_V:
                            case Schem.ControlValveW_N_O:
                                CellBelowInvalid(cell);
                                break;
                            case Schem.Connector:
                            case Schem.Connector_V:
                            case Schem.Connector_N_O:
                                DefineSubstrate(grid, cell, downCell, startPort, SubstratePort.CenterAndManifold);
                                break;
                            case Schem.ManualOutletValveW:
                            case Schem.ManualOutletValveW_V:
                            case Schem.ManualOutletValveW_N_O:
                                CellBelowInvalid(cell);
                                break;
                        }
                        break;
                    case Schem.ReducingTeeW:
                    case Schem.ReducingTeeW_V:
                    case Schem.ReducingTeeW_N_O:
                        DefineSubstrate(grid, cell, downCell, startPort, SubstratePort.Side);
                        break;
                    // A Channel below does not end the connection; ProcessSpoolChain walks further
                    // down to find the real end and builds one jumper substrate across the spool
                    // rows.
                    case Schem.Channel:
                        // process this part of the chain...
                        ProcessSpoolChain(row, col, grid, cell, startPort);
                        break;
                    case Schem.SSV:
                        // The SSV mode below decides validity, and its four spool-like modes
                        // continue the chain just as a Channel does.
                        SSVFunctionality funcType = downCell.GetSSVFunctionality();
                        switch (funcType)
                        {
                            case SSVFunctionality.SSV_0_2_3_Way_N_O:
                            case SSVFunctionality.SSV_0_2_3_Way_N_O_V_Unpressed:
                            case SSVFunctionality.SSV_0_2_3_Way_N_O_PneumaticClosed:
                            case SSVFunctionality.FourWayValveW:
                                DefineSubstrate(grid, cell, downCell, startPort, SubstratePort.Side);
                                break;
                            case SSVFunctionality.SSV_0_2_3_Way_N_O_VATRV_Unpressed:
                            case SSVFunctionality.SSV_0_2_3_Way_N_O_VATRV_PneumaticClosed:
                            case SSVFunctionality.VatRV_W_And_Normally_Open_Valve_None_Unpressed:
                            case SSVFunctionality.VatRV_W_And_Normally_Open_Valve_None_PneumaticClosed:
                                DefineSubstrate(grid, cell, downCell, startPort, SubstratePort.Side);
                                break;
                            case SSVFunctionality.SSV_0_2_3_Way_N_C:
                            case SSVFunctionality.SSV_0_2_3_Way_N_C_V_Unpressed:
                            case SSVFunctionality.SSV_0_2_3_Way_N_C_PneumaticClosed:
                            case SSVFunctionality.PNP_Coil_FourWayValveW:
                                CellBelowInvalid(cell);
                                break;
                            case SSVFunctionality.SSV_0_2_3_Way_N_C_VATRV_Unpressed:
                            case SSVFunctionality.SSV_0_2_3_Way_N_C_VATRV_PneumaticClosed:
                            case SSVFunctionality.VatRV_W_And_Normally_Closed_Valve_None_Unpressed:
                            case SSVFunctionality.VatRV_W_And_Normally_Closed_Valve_None_PneumaticClosed:
                                DefineSubstrate(grid, cell, downCell, startPort, SubstratePort.Side);
                                break;
                            case SSVFunctionality.NoFlow_R_S:
                            case SSVFunctionality.UnPressure_P_R:
                            case SSVFunctionality.UnPressure_P_S:
                            case SSVFunctionality.Bor_NoFlow_R_S:
                            case SSVFunctionality.Bor_UnPressure_P_S:
                            case SSVFunctionality.Bor_NoFlow_Sp_S:
                            case SSVFunctionality.Bor_UnPressure_Sp_S:
                            case SSVFunctionality.Bor_NoFlow_P_S:
                                CellBelowInvalid(cell);
                                break;
                            // These are the same four modes that ActsAsSpool reports as spools, so
                            // the chain walk skips over them consistently.
                            case SSVFunctionality.Bor_UnPressure_R_S:
                            case SSVFunctionality.Bor_NoFlow_S_Sp:
                            case SSVFunctionality.Bor_UnPressure_S_Sp:
                            case SSVFunctionality.Bor_NoFlow_S_P:
                                ProcessSpoolChain(row, col, grid, cell, startPort);
                                break;
                        }
                        break;
                    case Schem.ConnectorWithOrifice:
                    case Schem.ConnectorWithOrifice_V:
                    case Schem.ConnectorWithOrifice_N_O:
                        DefineSubstrate(grid, cell, downCell, startPort, SubstratePort.Side);
                        break;
                    case Schem.ManualInletValveW:
                    case Schem.ManualInletValveW_V:
                    case Schem.ManualInletValveW_N_O:
                        DefineSubstrate(grid, cell, downCell, startPort, SubstratePort.Side);
                        break;
                    case Schem.Connector:
                    case Schem.Connector_V:
                    case Schem.Connector_N_O:
                        DefineSubstrate(grid, cell, downCell, startPort, SubstratePort.CenterAndManifold);
                        break;
                    case Schem.WeldImmersible:
                    case Schem.WeldImmersible_V:
                    case Schem.WeldImmersible_N_O:
                        DefineSubstrate(grid, cell, downCell, startPort, SubstratePort.CenterAndManifold);
                        break;
                    case Schem.ManualOutletValveW:
                    case Schem.ManualOutletValveW_V:
                    case Schem.ManualOutletValveW_N_O:
                        DefineSubstrate(grid, cell, downCell, startPort, SubstratePort.Manifold);
                        break;
                }
            }
            else
            {
                // The upper cell has no downward port here, so any below functionality that
                // expects an inflow from above is rejected.
                switch (downFunc)
                {
                    // SSV modes that take a substrate from above when the upper cell connects are
                    // rejected here; the remaining modes are accepted.
                    case Schem.SSV:
                        SSVFunctionality funcType = downCell.GetSSVFunctionality();
                        switch (funcType)
                        {
                            case SSVFunctionality.SSV_0_2_3_Way_N_O:
                            case SSVFunctionality.SSV_0_2_3_Way_N_O_V_Unpressed:
                            case SSVFunctionality.SSV_0_2_3_Way_N_O_PneumaticClosed:
                            case SSVFunctionality.FourWayValveW:
                            case SSVFunctionality.SSV_0_2_3_Way_N_O_VATRV_Unpressed:
                            case SSVFunctionality.SSV_0_2_3_Way_N_O_VATRV_PneumaticClosed:
                            case SSVFunctionality.VatRV_W_And_Normally_Open_Valve_None_Unpressed:
                            case SSVFunctionality.VatRV_W_And_Normally_Open_Valve_None_PneumaticClosed:
                            case SSVFunctionality.SSV_0_2_3_Way_N_C_VATRV_Unpressed:
                            case SSVFunctionality.SSV_0_2_3_Way_N_C_VATRV_PneumaticClosed:
                            case SSVFunctionality.VatRV_W_And_Normally_Closed_Valve_None_Unpressed:
                            case SSVFunctionality.VatRV_W_And_Normally_Closed_Valve_None_PneumaticClosed:
                                CellBelowInvalid(cell);
                                break;
                            case SSVFunctionality.SSV_0_2_3_Way_N_C:
                            case SSVFunctionality.SSV_0_2_3_Way_N_C_V_Unpressed:
                            case SSVFunctionality.SSV_0_2_3_Way_N_C_PneumaticClosed:
                            case SSVFunctionality.PNP_Coil_FourWayValveW:
                            case SSVFunctionality.NoFlow_R_S:
                            case SSVFunctionality.UnPressure_P_R:
                            case SSVFunctionality.UnPressure_P_S:
                            case SSVFunctionality.Bor_NoFlow_R_S:
                            case SSVFunctionality.Bor_UnPressure_R_S:
                            case SSVFunctionality.Bor_NoFlow_S_Sp:
                            case SSVFunctionality.Bor_UnPressure_S_Sp:
                            case SSVFunctionality.Bor_NoFlow_S_P:
                            case SSVFunctionality.Bor_UnPressure_P_S:
                            case SSVFunctionality.Bor_NoFlow_Sp_S:
                            case SSVFunctionality.Bor_UnPressure_Sp_S:
                            case SSVFunctionality.Bor_NoFlow_P_S:
                                // valid
                                break;
                        }
                        break;
                    // A multi-position group below is accepted only when its upstream part does
                    // not need a feed from above.
                    case Schem.ManualOutletWithHWImmersible:
                        switch (downCell.MCUpstreamFunctionality)
                        {
                            case Schem.AreaFlowW:
                            case Schem.NCheckValveWithOrifice_W:
                            case Schem.VCheckValveWithOrifice_W:
                            case Schem.ControlValveW:
                            case Schem.ControlValveW_V:
                            case Schem.ControlValveW_N_O:
                            case Schem.WeldValve_W:
                            case Schem.VWeldValve_W:
                                // valid
                                break;
                            case Schem.Channel:
                            case Schem.Connector:
                            case Schem.Connector_V:
                            case Schem.Connector_N_O:
                            case Schem.ManualOutletValveW:
                            case Schem.ManualOutletValveW_V:
                            case Schem.ManualOutletValveW_N_O:
                                CellBelowInvalid(cell);
                                break;
                        }
                        break;
                    // Everything in this list can end a substrate from above (compare the
                    // connecting branch), so with no feed from above it is flagged.
                    case Schem.TeeW:
                    case Schem.TeeW_V:
                    case Schem.TeeW_N_O:
                    case Schem.Plug:
                    case Schem.IO_FarSide:
                    case Schem.SafetyValveW_LeftPort_Normal:
                    case Schem.SafetyValveW_RightPort_Normal:
                    case Schem.ReducingTeeW:
                    case Schem.ReducingTeeW_V:
                    case Schem.ReducingTeeW_N_O:
                    case Schem.Channel:
                    case Schem.ConnectorWithOrifice:
                    case Schem.ConnectorWithOrifice_V:
                    case Schem.ConnectorWithOrifice_N_O:
                    case Schem.ManualInletValveW:
                    case Schem.ManualInletValveW_V:
                    case Schem.ManualInletValveW_N_O:
                    case Schem.Connector:
                    case Schem.Connector_V:
                    case Schem.Connector_N_O:
                    case Schem.WeldImmersible:
                    case Schem.WeldImmersible_V:
                    case Schem.WeldImmersible_N_O:
                    case Schem.ManualOutletValveW:
                    case Schem.ManualOutletValveW_V:
                    case Schem.ManualOutletValveW_N_O:
                        CellBelowInvalid(cell);
                        break;
                    // These never take a substrate from above, so a non-connecting cell over them
                    // is fine; Empty is listed so the bottom row also passes.
                    case Schem.Empty:
                    case Schem.FlowNetwork:
                    case Schem.FlowNetwork_V:
                    case Schem.NCheckValve_V_W:
                    case Schem.NCheckValve_N_O_W:
                    case Schem.Check_Relief_Valve_W:
                    case Schem.Check_Relief_Valve_W_V:
                    case Schem.BackPressure_W:
                    case Schem.BackPressure_W_V:
                    case Schem.TeeW_Orifice:
                    case Schem.TeeW_Orifice_V:
                    case Schem.TeeW_Orifice_N_O:
                    case Schem.DualRegulator_W:
                    case Schem.DualRegulator_W_V:
                    case Schem.DualRegulator_N_C_W:
                    case Schem.VCheckValveW_NormalOpen:
                    case Schem.IO_TopOutlet:
                    case Schem.IO_OutletRight:
                    case Schem.IO_OutletLeft:
                    case Schem.AreaFlowW:
                    case Schem.NCheckValveWithOrifice_W:
                    case Schem.VCheckValveWithOrifice_W:
                    case Schem.ControlValveW:
                    case Schem.ControlValveW_V:
                    case Schem.ControlValveW_N_O:
                    case Schem.WeldValve_W:
                    case Schem.VWeldValve_W:
                    case Schem.IsolationValve_Left:
                    case Schem.IsolationValve_Right:
                    case Schem.Regulator_W:
                    case Schem.TPort_Purge:
                    case Schem.TPort_Purge_V:
                    case Schem.TPort_Purge_N_O:
                    case Schem.DualRegulator_W_V_Normal:
                    case Schem.DualRegulator_W_N_O_Normal:
                        // valid
                        break;
                }
            }
        }

        /// <summary>
        /// Starting below row, skips every cell that acts as a spool and hands the first non-spool
        /// cell to DefineWithAdjacent as the end of a single jumper substrate. Worked case: the
        /// start cell is at row 3, rows 4 and 5 are Channel and row 6 is TeeW. The loop stops at
        /// counter 3 and DefineSubstrate gets end row 6, so jumperLength is 6 − 3 − 1 = 2 and a
        /// Side start yields SubstrateJumper2-S-S.
        /// </summary>
        private void ProcessSpoolChain(int row, int col, SchematicGrid grid, SchematicCell cell, SubstratePort startPort)
        {
            if (row == 0)
            {
                // nothing below at all
                CellBelowInvalid(cell);
                return;
            }
            if (cell.Functionality == Schem.IO_TopOutlet)
            {
                cell.Valid = false;
                cell.InvalidReasons.Add(Properties.Resources.ValidationSpoolCannotBeNextToIO);
                return;
            }
            // counter is the distance below row of the cell being examined; it starts at 1, the
            // cell directly below.
            bool loop = true;
            int counter = 1;
            while (loop)
            {
                SchematicCell below = row + counter > grid.Rows ? null : grid.Cell(row + counter, col) as SchematicCell;
                // Running past the last row means no end was found for the chain, so the starting
                // cell is flagged.
                if (row + counter > grid.Rows)
                {
                    loop = false;
                    CellBelowInvalid(cell);
                }
                else if (below.Functionality == Schem.IO_FarSide)
                {
                    // An IO_FarSide cell cannot end a spool chain; the IO cell is flagged, not the
                    // starting cell, and no substrate is added.
                    loop = false;
                    below.Valid = false;
                    below.InvalidReasons.Add(Properties.Resources.ValidationSpoolCannotBeNextToIO);
                }
                else if (ActsAsSpool(below))
                    loop = true;
                else
                {
                    // The first non-spool cell ends the chain. Because it is not a spool, the
                    // nested DefineWithAdjacent call cannot re-enter this method.
                    loop = false;
                    // Index of the last spool row. The nested call receives it by ref only because
                    // its signature demands it, and its value does not affect the substrate, which
                    // is sized from the start and end rows.
                    int rowTo = row + counter - 1;
                    // cell is still the original upper cell, so DefineSubstrate measures the
                    // jumper from it to the end cell.
                    DefineWithAdjacent(grid, cell, grid.Cell(row + counter, col) as SchematicCell, ref rowTo, ref col, startPort, true);
                }
                // Reached on every pass, including the final one; the loop ends only through the
                // loop flag.
                counter++;
            }
        }

        /// <summary>
        /// True for Channel and for the four SSV modes that pass flow straight through; used to
        /// skip intermediate rows when a substrate is being extended.
        /// </summary>
        private bool ActsAsSpool(SchematicCell cell)
        {
            switch (cell.Functionality)
            {
                case Schem.Channel:
                    return true;
                case Schem.SSV:
                    SSVFunctionality funcType = cell.GetSSVFunctionality();
                    switch (funcType)
                    {                        
                        case SSVFunctionality.Bor_UnPressure_R_S:
                        case SSVFunctionality.Bor_NoFlow_S_Sp:
                        case SSVFunctionality.Bor_UnPressure_S_Sp:
                        case SSVFunctionality.Bor_NoFlow_S_P:
                            return true;
                    }
                    break;
            }
            return false;
        }
        /// <summary>
        /// Builds the substrate id and pose from the two end cells and their ports. The id starts
        /// as Substrate, or SubstrateJumperN when the ends are N rows apart beyond adjacent. A
        /// port-pair suffix is then appended, or the whole id is replaced by an IO fitting id, and
        /// the Y offset and angle depend on the pair. Worked case: start at row 2, column 1, ports
        /// Side/Side, adjacent rows. x = 0.8, y = 1.53 + 0.765 + 0.305 = 2.6, and the id is
        /// Substrate-S-S.
        /// </summary>
        private void DefineSubstrate(SchematicGrid grid, SchematicCell startCell, SchematicCell endCell, SubstratePort startPort, SubstratePort endPort)
        {
            // X locations are based off of the column location within the MPC. Each column is 1.6" wide. Adjustments to center the part within the columm are included in the code below
            // Y locations are baed off of the row location within the MPC. Each row is 1.53" tall. Adjustments to center the part within the column are included in the code below

            string id = "";
            // Column 1 gives 0.8, column 4 gives 3 × 1.6 + 0.8 = 5.6.
            double x = (Convert.ToDouble(startCell.Column) - 1) * ManifoldUnit + 0.8;
            // This Y is the upper cell's centre; the port switch below shifts it to the end the
            // part is drawn from.
            double y = (Convert.ToDouble(startCell.Row) - 1) * StickUnit + 0.765;
            double z = 1.145;
            double angle = 0;
            int jumperLength = 0; //How far away is endCell from startCell
            //Define StartPort
            if (startPort == SubstratePort.SideOrCenter)
            {
                // TopPort values other than the three listed leave the port as SideOrCenter, which
                // no case below matches, so the id keeps only its prefix.
                switch (startCell.TopPort)
                {
                    case TopPortType.Side: startPort = SubstratePort.Side; break;
                    case TopPortType.Center: startPort = SubstratePort.Center; break;
                    case TopPortType.SideAndCenter: startPort = SubstratePort.Side; break;
                }
            }
            //Define EndPort
            if (endPort == SubstratePort.SideOrCenter)
            {
                // The end port is chosen opposite to the cell's TopPort: Side gives Center and
                // Center gives Side.
                switch (endCell.TopPort)
                {
                    case TopPortType.Side: endPort = SubstratePort.Center; break;
                    case TopPortType.Center: endPort = SubstratePort.Side; break;
                    case TopPortType.SideAndCenter: endPort = SubstratePort.Center; break;
                }
            }
            // Adjacent rows give 0 and a plain Substrate prefix; start row 3 and end row 7 give 3
            // and SubstrateJumper3.
            jumperLength = (endCell.Row - startCell.Row) - 1;
            if (jumperLength > 0)
            {
                id = "SubstrateJumper" + jumperLength;
            }
            else
            {
                id = "Substrate";
            }
            // Several pairs yield the same suffix in either order (for example Side/Center and
            // Center/Side both give -S-C). Where the start is the Center-like end, the part is
            // turned 180 degrees and moved to the lower end instead of using a different id.
            switch (startPort)
            {
                // A Side start always keeps angle 0 and shifts Y by PortDistance toward the side
                // port.
                case SubstratePort.Side:
                    y += PortDistance;
                    angle = 0;
                    switch (endPort)
                    {
                        case SubstratePort.Side: id += "-S-S"; break;
                        case SubstratePort.Center: id += "-S-C"; break;
                        case SubstratePort.CenterAndManifold: id += "-S-CM"; break;
                        case SubstratePort.Manifold: id += "-S-M"; break;
                        // An IO end replaces the whole id, dropping any jumper prefix. With no IO
                        // fitting set, GetIOFittingIDFromEnum returns an empty string and the id
                        // becomes IO--S.
                        case SubstratePort.IOWeldment: id = ("IO-" + GetIOFittingIDFromEnum(endCell.IOFitting) + "-S"); angle=0; break;
                    }
                    break;
                // The Center-start cases with a non-Side end keep the cell-centre Y and angle 0.
                case SubstratePort.Center:
                    switch (endPort)
                    {
                        // Rotated parts are anchored at the far end. For adjacent rows the shift
                        // is 1.53 × 1 − 0.305 = 1.225; with jumperLength 2 it is 1.53 × 3 − 0.305
                        // = 4.285.
                        case SubstratePort.Side: id += "-S-C"; angle = 180; y += StickUnit *(jumperLength + 1)- PortDistance; break;
                        case SubstratePort.Center: id += "-C-C"; angle = 0; y += 0; break;
                        case SubstratePort.CenterAndManifold: id += "-C-CM"; angle = 0; y += 0; break;
                        case SubstratePort.Manifold: id += "-C-M"; angle = 0; y += 0; break;
                        case SubstratePort.IOWeldment: id = ("IO-" + GetIOFittingIDFromEnum(endCell.IOFitting) + "-C"); angle = 0; y += 0; break;
                    }
                    break;
                case SubstratePort.CenterAndManifold:
                    switch (endPort)
                    {
                        // 1.225 is a fixed shift equal to StickUnit − PortDistance; unlike the
                        // Center/Side case above, it does not depend on jumperLength.
                        case SubstratePort.Side: id += "-S-CM"; angle = 180; y += 1.225; break;
                        case SubstratePort.Center: id += "-C-CM"; angle = 180; y += StickUnit; break;
                        case SubstratePort.CenterAndManifold: id += "-CM-CM"; angle = 0; y += 0; break;
                        case SubstratePort.Manifold: id += "-CM-M"; angle = 0; y += 0; break;
                        case SubstratePort.IOWeldment: id = ("IO-" + GetIOFittingIDFromEnum(endCell.IOFitting) + "-CM"); angle = 0; y += 0; break;
                    }
                    break;
                case SubstratePort.Manifold:
                    switch (endPort)
                    {
                        case SubstratePort.Side: id += "-S-M"; angle = 180; y += 1.225; break;
                        case SubstratePort.Center: id += "-C-M"; angle = 180; y += StickUnit; break;
                        case SubstratePort.CenterAndManifold: id += "-CM-M"; angle = 180; y += StickUnit; break;
                        case SubstratePort.Manifold: id += "-M-M"; angle = 0; y += 0; break;
                        case SubstratePort.IOWeldment: id = ("IO-" + GetIOFittingIDFromEnum(endCell.IOFitting) + "-M"); angle = 0; y +=0; break;
                    }
                    break;
                // An IO start builds its id from the start cell's fitting, not the end cell's, and
                // always rotates 180. An IO end adds no suffix and no Y shift.
                case SubstratePort.IOWeldment:
                    id = ("IO-" + GetIOFittingIDFromEnum(startCell.IOFitting));
                    angle = 180;
                    switch (endPort)
                    {
                        case SubstratePort.IOWeldment:
                            break;
                        case SubstratePort.Side: id += "-S"; y += 1.225; break;
                        case SubstratePort.Center: id += "-C"; y += StickUnit; break;
                        case SubstratePort.CenterAndManifold: id += "-CM"; y += StickUnit; break;
                        case SubstratePort.Manifold: id += "-M"; y += StickUnit; break;
                    }
                    break;
                // Callers pair None only with a non-connecting cell, and that branch of
                // DefineWithAdjacent never calls here.
                case SubstratePort.None:
                    break;
            }

            // If the assembled id has no catalog entry, AddToPartsListXML shows a message and
            // still adds the part with only its id and pose.
            AddToPartsListXML(grid, id, x, y, z, angle, RealViewLayer.Substrates);
        }

        /// <summary>
        /// Adds one dropdown substrate centred on the cell at the standard substrate height. The
        /// plug variant is requested only for AreaFlowW cells.
        /// </summary>
        private void DefineDropDown(SchematicGrid grid, int row, int col, bool isPlug)
        {
            grid.Cell(row, col);

            // Both ids must exist in the parts catalog; AddToPartsListXML reports a missing one.
            string id = isPlug ? "SubstrateDropDownPlug" : "SubstrateDropDown";

            // X locations are based off of the column location within the MPC. Each column is 1.6" wide. Adjustments to center the part within the columm are included in the code below
            double x = (Convert.ToDouble(col) - 1) * ManifoldUnit + 0.8;

            // Y locations are baed off of the row location within the MPC. Each row is 1.53" tall. Adjustments to center the part within the column are included in the code below
            double y = (Convert.ToDouble(row) - 1) * StickUnit + 0.765;
            double z = 1.145;
            double angle = 0d; //If pointing from right to left, should be 180

            AddToPartsListXML(grid, id, x, y, z, angle, RealViewLayer.Substrates);
        }

        /// <summary>
        /// Returns the fitting fragment used inside IO substrate ids; None and any unlisted value
        /// give an empty string.
        /// </summary>
        private string GetIOFittingIDFromEnum(IOFittingType type)
        {
            switch (type)
            {
                case IOFittingType.None: return "";
                case IOFittingType.QtrInchFitting: return "1/8in";
                case IOFittingType.HalfInchFitting: return "1/4in";
                case IOFittingType.ThreeMmFitting: return "3mm";
                case IOFittingType.SixMmFitting: return "6mm";
            }
            return "";
        }
        
        /// <summary>
        /// Walks each column top to bottom and groups consecutive cradle-taking cells into one
        /// channel. A run ends at the first non-cradle cell, at the last row, or at 14 positions.
        /// When another cradle starts right after a run, the two share a spacer foot, so the next
        /// run starts with no block of its own. Worked case: rows 1–3 take a cradle and row 4 does
        /// not. The run starts at row 1 and closes at row 4 with positions 4 − 1 = 3.
        /// </summary>
        private bool DetermineCradles(SchematicGrid grid)
        {
            // move down each column, checking for the start of the cradle
            // then keep running down looking for the end of the cradle

            int startRow = -1;
            // Carries the start block of the next cradle across rows; it becomes None after a
            // spacer and returns to MountingFoot once a run ends with a plain foot.
            MountingBlockType startMountingBlock = MountingBlockType.MountingFoot;
            for (int col = 1; col <= grid.Columns; col++)
            {
                startRow = -1;
                startMountingBlock = MountingBlockType.MountingFoot;

                // The last-row branch below is tested before the other end checks, so every later
                // branch runs with row < grid.Rows and can read the next cell safely.
                for (int row = 1; row <= grid.Rows; row++)
                {
                    SchematicCell cell = grid.Cell(row, col) as SchematicCell;

                    // Branch order: find a start; else close at the last row; else close at a
                    // non-cradle cell; else close at 14 positions. A cell that closes a run is not
                    // itself part of that run unless the 14-position branch closes it or it is a
                    // cradle cell on the last row.
                    if (startRow == -1)
                    {
                        // Despite its name, lastCell is the cell directly below. Only the
                        // spool-like SSV modes read it, and they can start a cradle only if that
                        // cell also takes one.
                        SchematicCell lastCell = row == grid.Rows ? null : grid.Cell(cell.Row + 1, col) as SchematicCell;
                        if (TakesCradle(cell, true, lastCell))
                        {
                            startRow = row;
                            // A run that starts on the last row is that one cell.
                            if (row == grid.Rows)
                                DefineCradle(grid, row, col, 1, startMountingBlock, MountingBlockType.MountingFoot);
                        }
                    }
                    else if (row == grid.Rows)
                    {
                        // last row in manifold
                        DefineCradle(grid, startRow, col, row - startRow + (TakesCradle(cell, false, null) ? 1 : 0), startMountingBlock, MountingBlockType.MountingFoot);
                        // The run closed at the last row spans row − startRow positions, plus the
                        // last row itself when it takes a cradle; for example a start at row 10 on a
                        // 12-row grid gives 2, or 3 with a cradle cell on row 12.
                        startRow = -1;
                        startMountingBlock = MountingBlockType.MountingFoot;
                    }
                    else if (!TakesCradle(cell, false, null))
                    {
                        // end of this cradle's portion
                        SchematicCell next = grid.Cell(cell.Row + 1, col) as SchematicCell;
                        // A spacer foot is chosen only when the very next cell takes a cradle; a
                        // single gap row therefore produces a plain mounting foot.
                        MountingBlockType endMountingBlock = MountingBlockType.MountingFoot;
                        if( TakesCradle(next, false, null))
                        {
                            endMountingBlock = MountingBlockType.SpacerFoot;
                            
                        }
                        else
                        {
                            endMountingBlock = MountingBlockType.MountingFoot;
                        }

                        // positions counts from startRow up to, but not including, the current
                        // non-cradle row.
                        DefineCradle(grid, startRow, col, row - startRow, startMountingBlock, endMountingBlock);
                        startRow = -1;
                        // After a spacer, the next cradle gets no start block, because the spacer
                        // already sits between the two channels.
                        if (endMountingBlock == MountingBlockType.SpacerFoot)
                        {
                            startMountingBlock = MountingBlockType.None;
                        }
                        else
                        {
                            startMountingBlock = MountingBlockType.MountingFoot;
                        }
                    }
                    else if (row - startRow + 1 == 14)
                    {
                        // 14 positions in a row, next item cannot be on this cradle
                        DefineCradle(grid, startRow, col, row - startRow + 1, startMountingBlock, MountingBlockType.SpacerFoot);
                        // The capped run always ends on a spacer, even if no cradle cell follows.
                        startRow = -1;
                        startMountingBlock = MountingBlockType.None;

                        // check if next cell overlaps with this one
                        SchematicCell next = grid.Cell(row + 1, col) as SchematicCell;
                        // A Channel here is stepped over without flagging; any other cradle cell
                        // is flagged. Either way the run is already closed, and the loop may start
                        // a new cradle at a later cell.
                        if (TakesCradle(next, false, null))
                        {
                            // next cell needed a cradle, validation error
                            if (next.Functionality == Schem.Channel)
                            {
                                // skip next position, Spool Processing has that handled already
                                row += 1;
                            }
                            else
                            {
                                // The flagged cell is not removed; on the next iteration it can
                                // still begin a new cradle run.
                                next.InvalidReasons.Add(Properties.Resources.ValidationCradleMax14);
                                next.Valid = false;
                            }
                        }
                    }
                }
            }
            return true;
        }
        /// <summary>
        /// Adds one channel with lockdown bars at both ends, the requested end blocks, four
        /// Screw1000 entries and evenly spaced support feet. Worked case: row 1, column 1, 3
        /// positions. x = 0.8, y = 0 − 0.535 = −0.535 and y2 = −0.535 + 3 × 1.53 + 1.07 = 5.125, so
        /// the channel id is SubstrateChannel03.
        /// </summary>
        private void DefineCradle(SchematicGrid grid, int row, int col, int positions, MountingBlockType startMountingBlock, MountingBlockType endMountingBlock)
        {
            //The x value for the Channel is the same as the x value for the MountingFeet
            var x = ( Convert.ToDouble(col) - 1) * ManifoldUnit + 0.8;

            //The y value for the Channel is where the substrate will attach plus half the distance from the 'stick'
            var y = (Convert.ToDouble(row) - 1) * StickUnit - ChannelOverhangForLockdown;

            //The Foot is a distance from the channel, so we can find it by a function of the length of the substrate pluse a stick unit of 1.5"
            var y2 = y + GetSubstrateChannelLength(positions);

            // The channel sits at foot height while every foot and bar below is placed at Z = 0.
            double z = MountingFootHeight;
            // Zero-padded to two digits, so 3 positions gives SubstrateChannel03 and 14 gives
            // SubstrateChannel14.
            AddToPartsListXML(grid, "SubstrateChannel" + positions.ToString("00"), x, y, z, 0, RealViewLayer.Substrates);
            // Only MountingFoot adds a start block; SpacerFoot, SupportFoot and None add nothing
            // at the start.
            switch (startMountingBlock)
            {
                case MountingBlockType.MountingFoot:
                    AddToPartsListXML(grid, "MountingFoot", x, y, 0, 0, RealViewLayer.MountingBlocks);
                    break;
                case MountingBlockType.SpacerFoot:
                    // do nothing
                    break;
                case MountingBlockType.SupportFoot:
                    break;
            }
            // The end mounting foot is rotated 180 to face the channel; a spacer foot keeps angle
            // 0. SupportFoot and None add nothing at the end.
            switch (endMountingBlock)
            {
                case MountingBlockType.MountingFoot:
                    AddToPartsListXML(grid, "MountingFoot", x, y2, 0, 180, RealViewLayer.MountingBlocks);
                    break;
                case MountingBlockType.SpacerFoot:
                    AddToPartsListXML(grid, "SpacerFoot", x, y2, 0, 0, RealViewLayer.MountingBlocks);
                    break;
                case MountingBlockType.SupportFoot:
                    break;
            }

            // Lockdown bars are added at both ends regardless of which blocks were chosen.
            AddToPartsListXML(grid, "LockdownBar", x, y, 0, 0.0, RealViewLayer.Components);
            AddToPartsListXML(grid, "LockdownBar", x, y2, 0, 180.0, RealViewLayer.Components);
            // Fastener entries carry no position; they exist only as bill-of-materials quantities.
            AddToPartsListXML(grid, "Screw1000", 0, 0, 0, 0, RealViewLayer.Substrates);
            AddToPartsListXML(grid, "Screw1000", 0, 0, 0, 0, RealViewLayer.Substrates);
            AddToPartsListXML(grid, "Screw1000", 0, 0, 0, 0, RealViewLayer.Substrates);
            AddToPartsListXML(grid, "Screw1000", 0, 0, 0, 0, RealViewLayer.Substrates);

            // Foot count is floor(positions / 5): 4 positions get none, 5 to 9 get one, and 14 get
            // two.
            if (positions >= 5)
            {
                // add a support foot for every 5 positions
                int numberOfFeet = Convert.ToInt32(Math.Floor(Convert.ToDouble(positions) / 5.0));
                // Free positions left after the feet, divided evenly into numberOfFeet + 1 gaps.
                // For 14 positions: (14 − 2) / 3 = 4.
                double interimFoot = (Convert.ToDouble(positions) - Convert.ToDouble(numberOfFeet)) / (Convert.ToDouble(numberOfFeet) + 1);
                for (int i = 1; i <= numberOfFeet; i++)
                {
                    // 1-based slot of foot i within the channel, counting the earlier feet. For 14
                    // positions the slots are round(4) + 1 = 5 and round(8) + 2 = 10. Math.Round
                    // rounds halves to even, so 6 positions give interimFoot 2.5, round(2.5) = 2
                    // and slot 3.
                    int positionAffected = Convert.ToInt32(Math.Round(interimFoot * Convert.ToDouble(i))) + i;

                    // check the slots taken by the foot to make sure it does not overlap a manifold
                    int preBlockedSlots = -Convert.ToInt32(Math.Floor(interimFoot / 2));
                    // The checked window spans floor(interimFoot / 2) slots before and
                    // ceil(interimFoot / 2) after the foot slot; for interimFoot 4 that is −2 to
                    // +2.
                    int postBlockedSlots = Convert.ToInt32(Math.Ceiling(interimFoot / 2));
                    bool manifoldFound = false;
                    // One manifold-connected cell in the window cancels that foot entirely; the
                    // other feet are still evaluated.
                    for (int j = preBlockedSlots; j <= postBlockedSlots; j++)
                    {
                        // Converts the channel slot back to a grid row. With the channel starting
                        // at row 1 and slot 5, the window covers rows 3 through 7.
                        SchematicCell checkCell = grid.Cell(row + positionAffected + j -1, col) as SchematicCell;
                        if (Utils.IsConnectedToManifold(checkCell.Functionality) ||
                            IsConnectedToParallelManifold(checkCell)
                            )
                        {
                            manifoldFound = true;
                            break;
                        }
                    }
                    if (!manifoldFound)
                    {
                        // ok to place support foot
                        var y3 = Math.Round(y + ChannelOverhangForLockdown + positionAffected * StickUnit - 0.765, 3);
                        // Y3 = y + 0.535 + slot × 1.53 − 0.765, rounded to 3 places. For a channel
                        // at row 1 and slot 5 this is 0 + 7.65 − 0.765 = 6.885, the centre of row
                        // 5.
                        AddToPartsListXML(grid, "SupportFoot", x, y3, 0, 0, RealViewLayer.MountingBlocks);
                        // Each placed support foot adds exactly two Screw500 entries; a skipped
                        // foot adds none.
                        AddToPartsListXML(grid, "Screw500", 0, 0, 0, 0, RealViewLayer.Substrates);
                        AddToPartsListXML(grid, "Screw500", 0, 0, 0, 0, RealViewLayer.Substrates);

                    }
                }

            }
        }

        /// <summary>
        /// Physical channel length, used to place the far foot and lockdown bar. For 3 positions: 3
        /// × 1.53 + 1.07 = 5.66.
        /// </summary>
        private double GetSubstrateChannelLength(int positions)
        {
            return Convert.ToDouble(positions) * StickUnit + 1.07;
        }

        /// <summary>
        /// Decides whether a cell sits on a cradle. Null cells, IO cells and unlisted
        /// functionalities do not; Empty does only when it is an inline-through position. forStart
        /// and downCell matter only for the spool-like SSV modes. Such a cell can start a cradle
        /// only if the cell below also takes one, but it always continues an existing run.
        /// </summary>
        private static bool TakesCradle(SchematicCell cell, bool forStart, SchematicCell downCell)
        {
            // Lets callers pass the next cell without first checking that one exists.
            if (cell == null)
                return false;

            switch (cell.Functionality)
            {
                case Schem.TeeW_V:
                    return true;
                case Schem.TeeW_N_O:
                    return true;
                case Schem.TeeW:
                    return true;
                case Schem.TeeW_Orifice_V:
                    return true;
                case Schem.TeeW_Orifice_N_O:
                    return true;
                case Schem.TeeW_Orifice:
                    return true;
                case Schem.ReducingRegulator:
                    return true;
                case Schem.ControlValveW_V:
                    return true;
                case Schem.ControlValveW_N_O:
                    return true;
                case Schem.ControlValveW:
                    return true;
                // An Empty cell inside a parallel manifold still needs a cradle underneath.
                case Schem.Empty:
                    if (cell.IsInlineThru)
                        return true;
                    return false;
                case Schem.Regulator_W:
                    return true;
                case Schem.Plug:
                    return true;
                case Schem.TPort_Purge:
                    return true;
                case Schem.TPort_Purge_V:
                    return true;
                case Schem.TPort_Purge_N_O:
                    return true;
                case Schem.IO_TopOutlet:
                    return false;
                case Schem.IO_OutletRight:
                    return false;
                case Schem.IO_OutletLeft:
                    return false;
                case Schem.IO_FarSide:
                    return false;
                case Schem.SafetyValveW_LeftPort_Normal:
                    return true;
                case Schem.SafetyValveW_RightPort_Normal:
                    return true;
                case Schem.AreaFlowW:
                    return true;
                case Schem.ManualOutletWithHWImmersible:
                    return true;
                case Schem.ReducingTeeW_V:
                    return true;
                case Schem.ReducingTeeW_N_O:
                    return true;
                case Schem.ReducingTeeW:
                    return true;
                case Schem.Channel:
                    return true;
                case Schem.SSV:
                    SSVFunctionality funcType = cell.GetSSVFunctionality();
                    switch (funcType)
                    {
                        case SSVFunctionality.SSV_0_2_3_Way_N_O:
                        case SSVFunctionality.SSV_0_2_3_Way_N_O_V_Unpressed:
                        case SSVFunctionality.SSV_0_2_3_Way_N_O_PneumaticClosed:
                        case SSVFunctionality.FourWayValveW:
                            return true;
                        case SSVFunctionality.SSV_0_2_3_Way_N_O_VATRV_Unpressed:
                        case SSVFunctionality.SSV_0_2_3_Way_N_O_VATRV_PneumaticClosed:
                        case SSVFunctionality.VatRV_W_And_Normally_Open_Valve_None_Unpressed:
                        case SSVFunctionality.VatRV_W_And_Normally_Open_Valve_None_PneumaticClosed:
                            return true;
                        case SSVFunctionality.SSV_0_2_3_Way_N_C:
                        case SSVFunctionality.SSV_0_2_3_Way_N_C_V_Unpressed:
                        case SSVFunctionality.SSV_0_2_3_Way_N_C_PneumaticClosed:
                        case SSVFunctionality.PNP_Coil_FourWayValveW:
                            return true;
                        case SSVFunctionality.SSV_0_2_3_Way_N_C_VATRV_Unpressed:
                        case SSVFunctionality.SSV_0_2_3_Way_N_C_VATRV_PneumaticClosed:
                        case SSVFunctionality.VatRV_W_And_Normally_Closed_Valve_None_Unpressed:
                        case SSVFunctionality.VatRV_W_And_Normally_Closed_Valve_None_PneumaticClosed:
                            return true;
                        case SSVFunctionality.NoFlow_R_S:
                        case SSVFunctionality.UnPressure_P_R:
                        case SSVFunctionality.UnPressure_P_S:
                        case SSVFunctionality.Bor_NoFlow_R_S:
                        case SSVFunctionality.Bor_UnPressure_R_S:
                        case SSVFunctionality.Bor_NoFlow_S_Sp:
                        case SSVFunctionality.Bor_UnPressure_S_Sp:
                        case SSVFunctionality.Bor_NoFlow_S_P:
                            // The recursive call uses forStart false, so it never recurses more
                            // than one level.
                            return !forStart || TakesCradle(downCell, false, null);
                        case SSVFunctionality.Bor_UnPressure_P_S:
                        case SSVFunctionality.Bor_NoFlow_Sp_S:
                        case SSVFunctionality.Bor_UnPressure_Sp_S:
                        case SSVFunctionality.Bor_NoFlow_P_S:
                            return false;
                        default:
                            return false;
                    }
                    break; 
                case Schem.ConnectorWithOrifice_V:
                    return true;
                case Schem.ConnectorWithOrifice_N_O:
                    return true;
                case Schem.ConnectorWithOrifice:
                    return true;
                case Schem.ManualInletValveW_V:
                    return true;
                case Schem.ManualInletValveW_N_O:
                    return true;
                case Schem.ManualInletValveW:
                    return true;
                case Schem.Connector_V:
                    return true;
                case Schem.Connector_N_O:
                    return true;
                case Schem.Connector:
                    return true;
                case Schem.WeldImmersible_V:
                    return true;
                case Schem.WeldImmersible_N_O:
                    return true;
                case Schem.WeldImmersible:
                    return true; 
                case Schem.ManualOutletValveW_V:
                    return true;
                case Schem.ManualOutletValveW_N_O:
                    return true;
                case Schem.ManualOutletValveW:
                    return true;
                default:
                    return false;
            }
        }

        /// <summary>
        /// Any of the three inline flags counts; DefineCradle uses this to keep support feet away
        /// from parallel manifold positions.
        /// </summary>
        private bool IsConnectedToParallelManifold(SchematicCell cell)
        {
            return cell.IsInlineEnd || cell.IsInlineStart || cell.IsInlineThru;
        }
        #endregion

        #region Manifolds

        /// <summary>
        /// Scans each row left to right for an opening cell (an _N_O variant or IO_OutletLeft) and
        /// its closing cell (a _V variant or IO_OutletRight), and builds a manifold for each valid
        /// pair. Manifolds longer than 10 body positions are rejected on their start cell. A start
        /// with no end, an Empty inside an open manifold and a through-cell with no open manifold
        /// are flagged.
        /// </summary>
        private bool DetermineManifolds(SchematicGrid grid)
        {
            // move across every row, checking for the start of a manifold
            // whenever we _do_ find the start, run through the row looking for the end of that manifold
            // continue running through the row checking for the start again

            int startColumn = -1;
            // The open start is reset at every row, so a manifold never spans rows.
            SchematicCell startCell = null;
            for (int row = 1; row <= grid.Rows; row++)
            {
                startColumn = -1;
                startCell = null;
                for (int col = 1; col <= grid.Columns; col++)
                {
                    SchematicCell cell = grid.Cell(row, col) as SchematicCell;

                    // The end test comes before the no-end test, so a closing cell in the last
                    // column still closes the manifold normally.
                    if (startColumn == -1)
                    {
                        // check for stand-alone manifold thru
                        if (Utils.IsManifoldThru(cell.Functionality) ||
                            cell.IsManifoldSpool)
                        {
                            // Only through-cells seen while no manifold is open are flagged; those
                            // between a start and an end pass without comment.
                            cell.InvalidReasons.Add(Properties.Resources.ValidationManifoldThruHasNoStart);
                            cell.Valid = false;
                        }

                        // The same cell can be flagged as an orphan through-cell above and still
                        // open a manifold here.
                        if (IsManifoldStart(cell))
                        {
                            startColumn = col;
                            startCell = cell;
                        }
                    }
                    else if (IsManifoldEnd(cell))
                    {
                        // IO outlets occupy a grid column but not a manifold body position. Start
                        // column 2 (IO_OutletLeft) to end column 8 (IO_OutletRight) gives 8 − 2 +
                        // 1 − 2 = 5.
                        int length = cell.Column - startCell.Column + 1;
                        if (startCell.Functionality == Schem.IO_OutletLeft)
                            length--;
                        if (cell.Functionality == Schem.IO_OutletRight)
                            length--;

                        // With 11 or more body positions, only the start cell is flagged, no parts
                        // are added, and scanning resumes in search of a fresh start.
                        if ( length > 10 )
                        {
                            startCell.InvalidReasons.Add(Properties.Resources.ValidationManifoldLongerThan10Pos);
                            startCell.Valid = false;
                            startColumn = -1;
                            startCell = null;
                        }
                        else
                        {
                            // end of manifold
                            DefineManifold(grid, startCell, cell);
                            // Clearing the start lets a later cell in the same row open another
                            // manifold.
                            startColumn = -1;
                            startCell = null;
                        }
                    }
                    else if (col == grid.Columns || IsManifoldStart(cell))
                    {
                        // start of manifold but no end
                        startCell.InvalidReasons.Add(Properties.Resources.ValidationNoEndToManifold);
                        // The start is flagged but stays open, so a later closing cell in this row
                        // still pairs with it. A second start cell met here does not replace the
                        // first.
                        startCell.Valid = false;
                    }
                    else if (cell.Functionality == Schem.Empty)
                    {
                        // Cells that are neither start, end nor Empty are accepted inside an open
                        // manifold without checks.
                        cell.InvalidReasons.Add(Properties.Resources.ValidationEmptyNotAllowedInManifold);
                        cell.Valid = false;
                    }
                }
            }
            return true;
        }

        /// <summary>
        /// A multi-position cell is judged by its group's effective functionality. Cells flagged as
        /// inline start or end belong to parallel manifolds and never open a row manifold.
        /// </summary>
        private bool IsManifoldStart(SchematicCell cell)
        {
            // GetMultiPositionFunctionality is used only for ManualOutletWithHWImmersible; other
            // cells use their own functionality directly.
            Schem func = cell.Functionality == Schem.ManualOutletWithHWImmersible ? cell.GetMultiPositionFunctionality() : cell.Functionality;
            switch (func)
            {
                case Schem.ReducingTeeW_N_O:
                case Schem.ConnectorWithOrifice_N_O:
                case Schem.WeldImmersible_N_O:
                case Schem.TeeW_N_O:
                case Schem.TeeW_Orifice_N_O:
                case Schem.ManualInletValveW_N_O:
                case Schem.IO_OutletLeft:
                case Schem.ManualOutletValveW_N_O:
                case Schem.ControlValveW_N_O:
                case Schem.Connector_N_O:
                case Schem.TPort_Purge_N_O:
                    if ( !(cell.IsInlineStart || cell.IsInlineEnd))  // for parallel manifolds
                        return true;
                    break;
            }
            return false;
        }

        /// <summary>
        /// Mirror of IsManifoldStart with the _V variants and IO_OutletRight as closers, with the
        /// same exclusion of inline start and end cells.
        /// </summary>
        private bool IsManifoldEnd(SchematicCell cell)
        {
            Schem func = cell.Functionality == Schem.ManualOutletWithHWImmersible ? cell.GetMultiPositionFunctionality() : cell.Functionality;
            switch (func)
            {
                case Schem.ReducingTeeW_V:
                case Schem.ConnectorWithOrifice_V:
                case Schem.WeldImmersible_V:
                case Schem.TeeW_V:
                case Schem.TeeW_Orifice_V:
                case Schem.ManualInletValveW_V:
                case Schem.IO_OutletRight:
                case Schem.ManualOutletValveW_V:
                case Schem.ControlValveW_V:
                case Schem.Connector_V:
                case Schem.TPort_Purge_V:
                    if (!(cell.IsInlineStart || cell.IsInlineEnd))  // for parallel manifolds
                        return true;
                    break;
            }
            return false;
        }

        /// <summary>
        /// Adds the manifold channel from the catalog, then builds the manifold body part directly
        /// from the two end fittings rather than from the catalog. It finishes with two screws and
        /// one seal per body position. The body's part number, CAD name and description all come
        /// from the fitting types and the ID fragment computed here.
        /// </summary>
        private void DefineManifold(SchematicGrid grid, SchematicCell startManifold, SchematicCell endManifold)
        {
            int startCol = startManifold.Column;
            int endCol = endManifold.Column;

            // IO outlet columns hold no manifold body, so the channel starts or ends one column
            // inward.
            if (startManifold.Functionality == Schem.IO_OutletLeft)
                startCol++;
            if (endManifold.Functionality == Schem.IO_OutletRight)
                endCol--;

            // Same count as the length checked in DetermineManifolds, so it is never more than 10
            // here.
            int length = endCol - startCol + 1;

            // Y locations are based off of the row location within the MPC. Each row is 1.53" tall. Adjustments to center the part within the column are included in the code below
            double x = (Convert.ToDouble(startCol) - 1) * ManifoldUnit + 0.8;
            double y = (Convert.ToDouble(startManifold.Row) - 1) * StickUnit + 0.765;

            var z = 0.125;

            // Zero-padded length, so 5 positions gives ManifoldChannel05.
            AddToPartsListXML(grid, "ManifoldChannel" + length.ToString("00"), x, y, z, 0, RealViewLayer.Manifolds);

            double manifoldId = 0.0;
           
            
            // The body's X uses the untrimmed start column, not startCol, so it differs from the
            // channel's X when the start is IO_OutletLeft.
            double mfdX = (Convert.ToDouble(startManifold.Column) - 1) * ManifoldUnit + 0.8;
            double mfdY = (Convert.ToDouble(startManifold.Row) - 1) * StickUnit + 0.765;
            double mfdZ = MountingFootHeight;
            IOFittingType startFit = startManifold.IOFitting;
            IOFittingType endFit = endManifold.IOFitting;
            // When only the start has a fitting, the fittings are swapped so the fitted side is
            // always the end. The body is then rotated 180 and anchored at the end column instead.
            if( startManifold.IOFitting != IOFittingType.None && endManifold.IOFitting == IOFittingType.None)
            {
                startFit = endManifold.IOFitting;
                endFit = startManifold.IOFitting;
                manifoldId = 180.0;
                mfdX = (Convert.ToDouble(endManifold.Column) - 1) * ManifoldUnit + 0.8;
            }
            // Starts at the position count and loses one for each end without a fitting, and the
            // "MT" fragment is built from what remains. Example: length 5 with no fittings gives
            // MT03; with both ends fitted it gives MT05.
            int feetToRemove = length;
            int slotsAffected = 2;
            if( startFit == IOFittingType.None )
            {
                feetToRemove--; // no foot at start
                slotsAffected--;
            }
            if (endFit == IOFittingType.None)
            {
                feetToRemove--; // no foot at end
                slotsAffected--;
            }
            string ID = "";
            // Short manifolds drop the fragment: length 2 with no fittings, or length 1 with one
            // fitting, gives an empty ID.
            if (slotsAffected == 0)
            {
                ID = length > 2 ? "MT" + feetToRemove.ToString("00") : "";
            }
            else if(slotsAffected == 1 )
            {
                ID = length > 1 ? "MT" + feetToRemove.ToString("00") : "";
            }
            else if(slotsAffected == 2 )
            {
                ID = "MT" + feetToRemove.ToString("00");
            }

            // Uses the possibly swapped fittings, so a manifold fitted only on its left is
            // described as ELBOW-TO-fitting.
            string partDescription = "MANIFOLD, MPC, " + GetIODesc(startFit) + "-TO-" + GetIODesc(endFit) +
                ", " + length.ToString() + " POSITION";

            // Unfitted ends use the ME designator; for example a 5-position manifold with an S2
            // end and no start fitting gives the prefix plus ME + MT04 + S2.
            string partNumber = "6L-MPC-MS-" + GetIODesignator(startFit) + ID + GetIODesignator(endFit);

            // In three of the four cases the second CAD designator comes from endFit; only when
            // both ends are fitted does it repeat the start fitting's designator.
            string secondCadDesignator = "";
            if(startFit == IOFittingType.None && endFit != IOFittingType.None)
            {
                secondCadDesignator = GetIOCADDesignator(endFit);
            }
            else if (startFit != IOFittingType.None && endFit == IOFittingType.None)
            {
                secondCadDesignator = GetIOCADDesignator(endFit);
            }
            else if (startFit == IOFittingType.None && endFit == IOFittingType.None)
            {
                secondCadDesignator = GetIOCADDesignator(endFit);
            }
            else if (startFit != IOFittingType.None && endFit != IOFittingType.None)
            {
                secondCadDesignator = GetIOCADDesignator(startFit);
            }
            // Unlike partNumber, metric fittings map to the inch designators here, so a 3 mm start
            // yields S2 in the CAD name.
            string cadNumber = "6L-MPC-MS-" + GetIOCADDesignator(startFit) + ID + secondCadDesignator;
            // Model path name from length and end types, for example Manifold05-E-IO for a
            // 5-position manifold fitted only at its end.
            string swName = "Manifold" + length.ToString("00") + 
                (startFit == IOFittingType.None ? "-E" : "-IO") +
                (endFit == IOFittingType.None ? "-E" : "-IO");
            // Supplier and category are fixed in code here, while other parts take theirs from the
            // catalog.
            var manifoldPart = new ManifoldPart()
            {
                Angle = manifoldId,
                Category = "Flow Components",
                Description = partDescription,
                ID = partNumber,
                Layer = RealViewLayer.Manifolds,
                PathName = swName,
                PN = partNumber,
                SWName = cadNumber + ".sldprt",
                Supplier = "BELVOTRA",
                X = mfdX,
                Y = mfdY,
                Z = mfdZ,
                StartFitting = startFit,
                EndFitting = endFit
            };
            // Added directly, so no catalog lookup or missing-id message happens for the manifold
            // body.
            grid.PartsList.Add(manifoldPart);
            
            // Per body position: two Screw500 and one seal using the current run's m_sealID.
            for (int i = 1; i <= length; i++)
            {
                AddToPartsListXML(grid, "Screw500", 0, 0, 0, 0, RealViewLayer.Substrates);
                AddToPartsListXML(grid, "Screw500", 0, 0, 0, 0, RealViewLayer.Substrates);
                AddToPartsListXML(grid, m_sealID, 0, 0, 0, 0, RealViewLayer.Substrates);

            }
        }

        /// <summary>
        /// Part-number designator for a fitting; None and any unlisted value map to ME.
        /// </summary>
        private string GetIODesignator(IOFittingType fitting)
        {
            switch (fitting)
            {
                case IOFittingType.QtrInchFitting: return "S2";
                case IOFittingType.HalfInchFitting: return "S4";
                case IOFittingType.ThreeMmFitting: return "S3MM";
                case IOFittingType.SixMmFitting: return "S6MM";
                default: return "ME";
            }
        }

        /// <summary>
        /// CAD designator. The metric fittings share the inch designators, so only four distinct
        /// results exist.
        /// </summary>
        private string GetIOCADDesignator(IOFittingType fitting)
        {
            switch (fitting)
            {
                case IOFittingType.QtrInchFitting: return "S2";
                case IOFittingType.HalfInchFitting: return "S4";
                case IOFittingType.ThreeMmFitting: return "S2";
                case IOFittingType.SixMmFitting: return "S4";
                default: return "ME";
            }
        }

        /// <summary>
        /// Description text for a fitting end; None and any unlisted value describe an elbow.
        /// </summary>
        private string GetIODesc(IOFittingType fitting)
        {
            switch (fitting)
            {
                case IOFittingType.QtrInchFitting: return "1/8 inch BELVOTRA TUBE FITTING";
                case IOFittingType.HalfInchFitting: return "1/4 inch BELVOTRA TUBE FITTING";
                case IOFittingType.ThreeMmFitting: return "3mm BELVOTRA TUBE FITTING";
                case IOFittingType.SixMmFitting: return "6mm BELVOTRA TUBE FITTING";
                default: return "ELBOW";
            }
        }
        
        /// <summary>
        /// Scans each column top to bottom for a cell flagged IsInlineStart and the next cell
        /// flagged IsInlineEnd, and builds one parallel manifold per pair. No length limit is
        /// applied here, unlike row manifolds.
        /// </summary>
        private bool DetermineParallelManifolds(SchematicGrid grid)
        {
            // move down every column, checking for the start of a manifold
            // whenever we _do_ find the start, run through the column looking for the end of that manifold
            // continue running through the column checking for the start again

            int startRow = -1;
            SchematicCell startCell = null;
            for (int col = 1; col <= grid.Columns; col++)
            {
                startRow = -1;
                startCell = null;
                for (int row = 1; row <= grid.Rows; row++)
                {
                    SchematicCell cell = grid.Cell(row, col) as SchematicCell;

                    if (startRow == -1)
                    {
                        // A start is recognised only while no manifold is open; a second start
                        // before an end is handled by the no-end branch.
                        if (cell.IsInlineStart)
                        {
                            startRow = row;
                            startCell = cell;
                        }
                    }
                    else
                    {
                        // The end test runs first, so a closing cell on the last row still closes
                        // normally.
                        if (cell.IsInlineEnd)
                        {
                            // end of manifold
                            DefineParallelManifold(grid, startCell, cell);
                            startRow = -1;
                            startCell = null;
                        }
                        else if (row == grid.Rows || cell.IsInlineStart)
                        {
                            // start of manifold but no end
                            startCell.InvalidReasons.Add(Properties.Resources.ValidationNoEndToManifold);
                            // The start stays open after being flagged, so a later end cell in the
                            // column still closes a manifold from it.
                            startCell.Valid = false;
                        }
                    }
                }
            }
            return true;
        }

        /// <summary>
        /// Adds the channel, the body, four Screw500 and two m_sealID seal entries; length counts
        /// rows inclusive, so rows 2 to 4 give 3.
        /// </summary>
        private void DefineParallelManifold(SchematicGrid grid, SchematicCell startManifold, SchematicCell endManifold)
        {
            int length = endManifold.Row - startManifold.Row + 1;

            double x = (Convert.ToDouble(startManifold.Column) - 1) * ManifoldUnit + 0.8;
            double y = (Convert.ToDouble(startManifold.Row) - 1) * StickUnit + 0.765;

            var z = 0.0;
            // Length is not zero-padded here, so 3 rows gives ParallelManifoldChannel3 and 12 rows
            // gives ParallelManifoldChannel12.
            AddToPartsListXML(grid, "ParallelManifoldChannel" + length.ToString(), x, y, z, 0, RealViewLayer.Manifolds);

            // The body uses the same X and Y as its channel and sits at foot height.
            var partID = "ParallelManifold" + length.ToString();
            AddToPartsListXML(grid, partID, x, y, MountingFootHeight, 0, RealViewLayer.Manifolds);
            AddToPartsListXML(grid, "Screw500", 0, 0, 0, 0, RealViewLayer.Substrates);
            AddToPartsListXML(grid, "Screw500", 0, 0, 0, 0, RealViewLayer.Substrates);
            AddToPartsListXML(grid, "Screw500", 0, 0, 0, 0, RealViewLayer.Substrates);
            AddToPartsListXML(grid, "Screw500", 0, 0, 0, 0, RealViewLayer.Substrates);
            AddToPartsListXML(grid, m_sealID, 0, 0, 0, 0, RealViewLayer.Substrates);
            AddToPartsListXML(grid, m_sealID, 0, 0, 0, 0, RealViewLayer.Substrates);


        }
        #endregion

        #region Components

        /// <summary>
        /// Visits every cell and adds either a cap or the cell's own component. Caps take
        /// precedence, so capped cells never reach the component branch. A multi-position group
        /// adds its component once, at its root. IO cells add no component here. A cell with a
        /// component but no PN is flagged and DefineComponent is still called for it.
        /// </summary>
        private bool DetermineComponents(SchematicGrid grid)
        {
            for (int col = 1; col <= grid.Columns; col++)
            {
                for (int row = 1; row <= grid.Rows; row++)
                {
                    SchematicCell cell = grid.Cell(row, col) as SchematicCell;
                    int ports = 0;
                    // NeedsCap writes the port count through ref only when it returns true; the 0
                    // set above covers the other case.
                    if (NeedsCap(cell, ref ports))
                    {
                        DefineComponent(grid, cell, true, ports);
                    }
                    else if (cell.ComponentName != Properties.Resources.compIDEmpty)
                    {
                        // Non-root cells of a multi-position group or an SSV are skipped, because
                        // their root adds the single component for the whole group.
                        if( ( cell.Functionality == Schem.ManualOutletWithHWImmersible && !cell.IsMCRoot ) ||
                            ( cell.Functionality == Schem.SSV && !cell.IsMCRoot )
                            )
                        {
                            // ignore
                        }
                        else if ( (cell.Functionality == Schem.IO_FarSide  ||
                            cell.Functionality == Schem.IO_OutletLeft ||
                            cell.Functionality == Schem.IO_OutletRight ||
                            cell.Functionality == Schem.IO_TopOutlet ) == false)
                        {
                            // An empty or null PN flags the cell. DefineComponent then adds
                            // nothing for a null PN, but still adds the part, adapters, seals and
                            // screws for an empty one.
                            if( string.IsNullOrEmpty(cell.PN))
                            {
                                cell.InvalidReasons.Add(Properties.Resources.ValidationComponentPNMissing);
                                cell.Valid = false;
                            }
                            // Called even when the PN check above failed.
                            DefineComponent(grid, cell, false, 0);
                        }
                    }
                }
            } 
            return true;
        }
        /// <summary>
        /// Places a cap or the cell's component at the cell centre (Z 1.145), then adds up to four
        /// adapters at the same pose and the seals and screws for that kind of component. The
        /// catalog supplies cap details; components are built from the cell's own properties.
        /// Worked position: column 2, row 3 gives x = 2.4, y = 3.825.
        /// </summary>
        private void DefineComponent(SchematicGrid grid, SchematicCell cell, bool isCap, int capPorts)
        {

            double x = (Convert.ToDouble(cell.Column) - 1) * ManifoldUnit + 0.8;
            double y = (Convert.ToDouble(cell.Row) - 1) * StickUnit + 0.765;
            double z = 1.145;
            // Default orientation from flow direction; the multi-position cases below can override
            // it.
            double angle = cell.MPCFlowDirection == MPCFlowDirection.RightToLeft ? 180.0 : 0.0;
            // The adjustments apply only at a group root, which is the only multi-position cell
            // that reaches here.
            if (cell.IsMCRoot)
            {
                // special cases for multi-positioning
                if (cell.Functionality == Schem.ManualOutletWithHWImmersible && cell.MPCFlowDirection == MPCFlowDirection.RightToLeft )
                {
                    // manual outlet valves should go in the last position from the bottom, not the first
                    y += StickUnit * (cell.Positions-1);
                    angle = 180.0;
                }
                // A flipped SSV moves right by Streams + 1 columns, plus 2 more with ARV. Streams
                // 2 without ARV moves 1.6 × 3 = 4.8, and with ARV 1.6 × 5 = 8.0.
                if( cell.Functionality == Schem.SSV && cell.SSVFlip )
                {
                    // image is flipped
                    x += ManifoldUnit * (cell.Streams + 1 + (cell.SSVARV ? 2 : 0));
                    angle = 180.0;
                }
            }
            // Assigned only in the non-cap branch; caps go through the catalog helper instead.
            Part newPart;
            if (isCap)
            {
                // NeedsCap only produces 0 or 2; any other value would add no cap but still add
                // seals and screws.
                if (capPorts == 0)
                    AddToPartsListXML(grid, "CapZeroPort", x, y, z, angle, RealViewLayer.Components);
                else if (capPorts == 2)
                    AddToPartsListXML(grid, "CapTwoPort", x, y, z, angle, RealViewLayer.Components);
            }
            else
            {
                // Built from the cell's own properties, not the catalog, so no missing-id message
                // is possible here.
                newPart = new Part()
                {
                    Angle = angle,
                    Description = cell.ComponentDescription,
                    ID = cell.PN,
                    Layer = RealViewLayer.Components,
                    PathName = cell.ComponentPathName,
                    PN = cell.PN,
                    SWName = cell.ComponentSWName,
                    ACADName = cell.ComponentACADName,
                    Supplier = cell.ComponentSupplier,
                    X = x,
                    Y = y,
                    Z = z,
                    Category = "Surface Mount Components"
                };
                // Returning here also skips adapters, seals and screws, so a cell with a null PN
                // contributes nothing at all.
                if (newPart.PN == null)
                {
                    return;
                }
                grid.PartsList.Add(newPart);
            }

            // Each non-empty adapter id is looked up in the catalog and placed at the component's
            // pose and angle.
            if (!string.IsNullOrEmpty(cell.ComponentAdapterID))
            {
                AddToPartsListXML(grid, cell.ComponentAdapterID, x, y, z, angle, RealViewLayer.Components);
            }
            if (!string.IsNullOrEmpty(cell.ComponentAdapterID2))
            {
                AddToPartsListXML(grid, cell.ComponentAdapterID2, x, y, z, angle, RealViewLayer.Components);
            }
            if (!string.IsNullOrEmpty(cell.ComponentAdapterID3))
            {
                AddToPartsListXML(grid, cell.ComponentAdapterID3, x, y, z, angle, RealViewLayer.Components);
            }
            if (!string.IsNullOrEmpty(cell.ComponentAdapterID4))
            {
                AddToPartsListXML(grid, cell.ComponentAdapterID4, x, y, z, angle, RealViewLayer.Components);
            }

            // Seal and screw counts by component kind; the first matching test wins, so an end
            // component is never counted as three-way.
            int addSeals = 0;
            int addScrews = 0;
            // End components get one seal; three-way or purge components get three; all of these
            // get four screws.
            if (Utils.IsEnd(cell.Functionality))
            {
                addSeals = 1;
                addScrews = 4;
            }
            else if (Utils.IsThreeWay(cell.Functionality) || Utils.IsPurge(cell.Functionality))
            {
                addSeals = 3;
                addScrews = 4;
            }
            else if (cell.Functionality == Schem.SSV)
            {
                // SSVs get two seals per stream plus four more with ARV, and no screws. For
                // example 3 streams with ARV gives 2 × (3 + 2) = 10 seals.
                addSeals = 2 * ( cell.Streams + ( cell.SSVARV ? 2 : 0));
            }
            else
            {
                addSeals = 2;
                addScrews = 4;
            }
            // Seals use m_sealID, so the material chosen in DetermineParts applies to every
            // component seal.
            for (int i = 1; i <= addSeals; i++)
                AddToPartsListXML(grid, m_sealID, 0, 0, 0, 0, RealViewLayer.Substrates);

            for (int i = 1; i <= addScrews; i++)
                AddToPartsListXML(grid, "Screw500", 0, 0, 0, 0, RealViewLayer.Substrates);
        }

        /// <summary>
        /// True for functionalities that take a cap, writing the cap's port count: 0 for area-flow,
        /// manual outlet and control valve variants, 2 for connector variants. Otherwise it returns
        /// false and leaves ports untouched.
        /// </summary>
        private bool NeedsCap(SchematicCell cell, ref int ports)
        {
            switch (cell.Functionality)
            {
                case Schem.AreaFlowW:
                case Schem.ManualOutletValveW:
                case Schem.ManualOutletValveW_V:
                case Schem.ManualOutletValveW_N_O:
                case Schem.ControlValveW:
                case Schem.ControlValveW_V:
                case Schem.ControlValveW_N_O:
                    ports = 0;
                    return true;
                case Schem.Connector:
                case Schem.Connector_V:
                case Schem.Connector_N_O:
                    ports = 2;
                    return true;
                default:
                    return false;
            }
        }

        /// <summary>
        /// Creates a part with the given id and pose and fills PN, description, names, supplier,
        /// category, lot size and weight from the first catalog element whose ID child matches.
        /// Each field is copied only if its child element exists, so absent fields stay at their
        /// defaults. Every call scans all descendants of the catalog document.
        /// </summary>
        private void AddToPartsListXML(SchematicGrid grid, string id, double x, double y, double z, double angle, RealViewLayer layer)
        {
            var part = new Part
            {
                ID = id,
                X = x,
                Y = y,
                Z = z,
                Angle = angle,
                Layer = layer
            };

            // Find the nodes in the parts XML that have an ID that matches id
            var partElements = from el in App.ComponentManager.XParts.Descendants()
                     where (string)el.Element(Properties.Resources.xmlID) == id
                     select el;

            // Casting a missing child element to string yields null, so elements without an ID
            // child never match; with duplicate ids the first in document order wins.
            var element = partElements.FirstOrDefault();

            // A missing id shows a modal message once per call, and the part is still added with
            // only id, pose and layer.
            if (element == null)
            {
                MPCMessageBox.Show(string.Format(Properties.Resources.ErrCantFindPartIDFORMAT, id), Properties.Resources.AppName, MessageBoxButton.OK);
            }
            else
            {
                // Element names come from resources, so renaming a catalog tag means changing the
                // matching resource string.
                XElement node = element.Element(Properties.Resources.xmlPN);
                if (node != null) part.PN = node.Value;

                node = element.Element(Properties.Resources.xmlDescription);
                if (node != null) part.Description = node.Value;

                node = element.Element(Properties.Resources.xmlSWName);
                if (node != null) part.SWName = node.Value;

                node = element.Element(Properties.Resources.xmlPathName);
                if (node != null) part.PathName = node.Value;

                node = element.Element(Properties.Resources.xmlSupplierName);
                if (node != null) part.Supplier = node.Value;

                node = element.Element(Properties.Resources.xmlCategory);
                if (node != null) part.Category = node.Value;

                node = element.Element(Properties.Resources.xmlLotSize);
                // Lot size is parsed with Convert.ToInt32, so non-integer text in the catalog
                // throws a FormatException and aborts the whole run.
                if (node != null) part.LotSize = Convert.ToInt32(node.Value);

                node = element.Element(Properties.Resources.xmlWeight);
                if (node != null) part.Weight = Convert.ToDouble(node.Value, System.Globalization.CultureInfo.InvariantCulture);
            }
            // Runs on both paths, which keeps the parts-list count independent of whether the
            // catalog entry was found.
            grid.PartsList.Add(part);
        }

        /// <summary>
        /// Text dump of the parts list, one block per part separated by a blank line; Z, layer,
        /// supplier and category are not included.
        /// </summary>
        private string GetGridString(SchematicGrid grid)
        {

            var gridString = new StringBuilder();
            foreach (var descendant in grid.PartsList)
            {
                gridString.Append("ID =  ").Append(descendant.ID).Append(Environment.NewLine);
                gridString.Append("PN =  ").Append(descendant.PN).Append(Environment.NewLine);
                gridString.Append("DESC =  ").Append(descendant.Description).Append(Environment.NewLine);
                gridString.Append("MODEL NAME =  ").Append(descendant.SWName).Append(Environment.NewLine);
                gridString.Append("PATH NAME =  ").Append(descendant.PathName).Append(Environment.NewLine);
                gridString.Append("X =  ").Append(descendant.X).Append(Environment.NewLine);
                gridString.Append("Y =  ").Append(descendant.Y).Append(Environment.NewLine);
                gridString.Append("ANGLE =  ").Append(descendant.Angle).Append(Environment.NewLine);
                gridString.Append(Environment.NewLine);
            }

            return gridString.ToString();

        }
        #endregion


        /// <summary>
        /// Each IO cell must have an Empty neighbour in the direction it points: up for
        /// IO_TopOutlet, right for IO_OutletRight, left for IO_OutletLeft, down for IO_FarSide. A
        /// grid edge counts as clear. Left and right outlets also flag any component-ready cell
        /// directly above or below them.
        /// </summary>
        private void ValidateIOInterference(SchematicGrid grid)
        {
            // IO devices cannot have other device pointing at them
            // left/right IO cannot have component above/below

            for (int col = 1; col <= grid.Columns; col++)
            {
                for (int row = 1; row <= grid.Rows; row++)
                {
                    SchematicCell cell = grid.Cell(row, col) as SchematicCell;
                    // For the pointing check, the IO cell itself is flagged when its neighbour is
                    // not Empty.
                    if (cell.Functionality == Schem.IO_TopOutlet )
                    {
                        if (row == 1)
                        {
                            // can always point up -- nothing above
                        }
                        else 
                        {
                            SchematicCell above = grid.Cell(row - 1, col) as SchematicCell;
                            if (above.Functionality != Schem.Empty)
                            {
                                cell.Valid = false;
                                cell.InvalidReasons.Add(Properties.Resources.ValidationIOCannotPointAtAnything);
                            }
                        }
                    }
                    else if (cell.Functionality == Schem.IO_OutletRight)
                    {
                        if (col == grid.Columns)
                        {
                            // can always point right -- nothing to the right
                        }
                        else 
                        {
                            SchematicCell right = grid.Cell(row, col + 1) as SchematicCell;
                            if (right.Functionality != Schem.Empty)
                            {
                                cell.Valid = false;
                                cell.InvalidReasons.Add(Properties.Resources.ValidationIOCannotPointAtAnything);
                            }
                        }
                    }
                    else if (cell.Functionality == Schem.IO_OutletLeft)
                    {
                        if (col == 1)
                        {
                            // can always point left -- nothing to the left
                        }
                        else 
                        {
                            SchematicCell left = grid.Cell(row, col - 1) as SchematicCell;
                            if (left.Functionality != Schem.Empty)
                            {
                                cell.Valid = false;
                                cell.InvalidReasons.Add(Properties.Resources.ValidationIOCannotPointAtAnything);
                            }
                        }
                    }
                    else if (cell.Functionality == Schem.IO_FarSide)
                    {
                        if (row == grid.Rows)
                        {
                            // can always point down -- nothing below
                        }
                        else 
                        {
                            SchematicCell below = grid.Cell(row + 1, col) as SchematicCell;
                            if (below.Functionality != Schem.Empty)
                            {
                                cell.Valid = false;
                                cell.InvalidReasons.Add(Properties.Resources.ValidationIOCannotPointAtAnything);
                            }
                        }
                    }
                    
                    // For this check the neighbouring component is flagged, not the IO cell, and
                    // the same reason text is used for the cells above and below.
                    if( cell.Functionality == Schem.IO_OutletRight || cell.Functionality == Schem.IO_OutletLeft )
                    {
                        // check if equipment above
                        if (cell.Row > 1)
                        {
                            SchematicCell above = grid.Cell(row - 1, col) as SchematicCell;
                            // What counts as component-ready is decided by Utils.IsComponentReady.
                            if (Utils.IsComponentReady(above.Functionality))
                            {
                                above.Valid = false;
                                above.InvalidReasons.Add(Properties.Resources.ValidationComponentCannotBeAboveIOLeftOrRight);
                            }
                        }
                        // check if equipment below
                        if (cell.Row < grid.Rows)
                        {
                            SchematicCell below = grid.Cell(row + 1, col) as SchematicCell;
                            if (Utils.IsComponentReady(below.Functionality))
                            {
                                below.Valid = false;
                                below.InvalidReasons.Add(Properties.Resources.ValidationComponentCannotBeAboveIOLeftOrRight);
                            }
                        }
                    }
                }
            }
        }

       
        /// <summary>
        /// Applies one neighbour rule per SSV mode. Some modes need the cell below empty and others
        /// the cell above, and the VATRV and VatRV modes need a spool or matching IO cell instead.
        /// Modes with no case here get no neighbour check.
        /// </summary>
        private void ValidateSSVConditions(SchematicGrid grid)
        {
            for (int col = 1; col <= grid.Columns; col++)
            {
                for (int row = 1; row <= grid.Rows; row++)
                {
                    SchematicCell cell = grid.Cell(row, col) as SchematicCell;
                    if (cell.Functionality == Schem.SSV)
                    {
                        // Normally-open style modes check below; normally-closed style modes check
                        // above.
                        switch (cell.GetSSVFunctionality())
                        {
                            case SSVFunctionality.SSV_0_2_3_Way_N_O:                       
                            case SSVFunctionality.SSV_0_2_3_Way_N_O_V_Unpressed:
                            case SSVFunctionality.SSV_0_2_3_Way_N_O_PneumaticClosed:
                            case SSVFunctionality.FourWayValveW:                            
                            case SSVFunctionality.Bor_UnPressure_P_S:
                            case SSVFunctionality.Bor_UnPressure_Sp_S:
                                ValidateSSVCellAboveOrBelowIsEmpty(grid, cell, AboveOrBelow.Below);
                                break;

                            case SSVFunctionality.SSV_0_2_3_Way_N_O_VATRV_Unpressed:
                            case SSVFunctionality.SSV_0_2_3_Way_N_O_VATRV_PneumaticClosed:
                            case SSVFunctionality.VatRV_W_And_Normally_Open_Valve_None_Unpressed:
                            case SSVFunctionality.VatRV_W_And_Normally_Open_Valve_None_PneumaticClosed:
                                ValidateSSVCellAboveOrBelowIsSpoolOrConnector(grid, cell, AboveOrBelow.Below);
                                break;
                            
                            case SSVFunctionality.SSV_0_2_3_Way_N_C:                           
                            case SSVFunctionality.SSV_0_2_3_Way_N_C_V_Unpressed:
                            case SSVFunctionality.SSV_0_2_3_Way_N_C_PneumaticClosed:                          
                            case SSVFunctionality.PNP_Coil_FourWayValveW:                  
                            case SSVFunctionality.Bor_NoFlow_Sp_S:
                            case SSVFunctionality.Bor_NoFlow_P_S: 
                                ValidateSSVCellAboveOrBelowIsEmpty(grid, cell, AboveOrBelow.Above);
                                break;
                            case SSVFunctionality.SSV_0_2_3_Way_N_C_VATRV_Unpressed:
                            case SSVFunctionality.SSV_0_2_3_Way_N_C_VATRV_PneumaticClosed:
                            case SSVFunctionality.VatRV_W_And_Normally_Closed_Valve_None_Unpressed:
                            case SSVFunctionality.VatRV_W_And_Normally_Closed_Valve_None_PneumaticClosed:
                                ValidateSSVCellAboveOrBelowIsSpoolOrConnector(grid, cell, AboveOrBelow.Above);
                                break;
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Which neighbour of an SSV cell the two helpers below inspect.
        /// </summary>
        private enum AboveOrBelow { Below, Above };
        /// <summary>
        /// Flags the neighbour, not the SSV, when it is not Empty; an SSV on the first row (Above)
        /// or the last row (Below) has no neighbour to check and passes.
        /// </summary>
        private void ValidateSSVCellAboveOrBelowIsEmpty(SchematicGrid grid, SchematicCell cell, AboveOrBelow direction)
        {
            if (direction == AboveOrBelow.Above)
            {
                if (cell.Row != 1)
                {
                    SchematicCell above = grid.Cell(cell.Row - 1, cell.Column) as SchematicCell;
                    if (above.Functionality != Schem.Empty)
                    {
                        above.Valid = false;
                        above.InvalidReasons.Add(Properties.Resources.ValidationCellMustBeEmptyBecauseOfAdjacentSSV);
                    }
                }
            }
            else
            {
                if (cell.Row != grid.Rows)
                {
                    SchematicCell below = grid.Cell(cell.Row + 1, cell.Column) as SchematicCell;
                    if (below.Functionality != Schem.Empty)
                    {
                        below.Valid = false;
                        below.InvalidReasons.Add(Properties.Resources.ValidationCellMustBeEmptyBecauseOfAdjacentSSV);
                    }
                }
            }
        }

        /// <summary>
        /// Flags the neighbour, not the SSV. Above it must be IO_TopOutlet or Channel, below it
        /// must be IO_FarSide or Channel, and a grid edge passes.
        /// </summary>
        private void ValidateSSVCellAboveOrBelowIsSpoolOrConnector(SchematicGrid grid, SchematicCell cell, AboveOrBelow direction)
        {
            // connections coming to SSV from the side should attach above or below
            if (direction == AboveOrBelow.Above)
            {
                if (cell.Row != 1)
                {
                    SchematicCell above = grid.Cell(cell.Row - 1, cell.Column) as SchematicCell;
                    // Only Channel is accepted as a spool here, not the spool-like SSV modes that
                    // ActsAsSpool also recognises.
                    if (!(above.Functionality == Schem.IO_TopOutlet || above.Functionality == Schem.Channel))
                    {
                        above.Valid = false;
                        above.InvalidReasons.Add(Properties.Resources.ValidationCellMustBeSpoolOrIOBecauseOfAdjacentSSV);

                    }
                }
            }
            else
            {
                if (cell.Row != grid.Rows)
                {
                    SchematicCell below = grid.Cell(cell.Row + 1, cell.Column) as SchematicCell;
                    if (!(below.Functionality == Schem.IO_FarSide || below.Functionality == Schem.Channel))
                    {
                        below.Valid = false;
                        below.InvalidReasons.Add(Properties.Resources.ValidationCellMustBeSpoolOrIOBecauseOfAdjacentSSV);
                    }
                }
            }
        }
    }
}
