/*
 * Option sets of the program: the grid's display mode, the RealView layer a part belongs to, the
 * sides and sections a flow walk passes through, the quarter-turn rotations of the tee and elbow
 * fittings, the last clipboard action, the role a multi-position selection box edits and the
 * isolated-storage dialog's mode. The first member of each is its default value.
 */
namespace CalsaNex
{
    public enum GridMode
    {
        SchematicDesign, BillOfMaterials, RealView, EngineeringAnalysis
    }

    public enum RealViewLayer
    {
        None, MountingBlocks, Manifolds, Substrates, Components
    }

    /// <summary>
    /// None stands for no side, as when a walk starts at its source cell.
    /// </summary>
    public enum Side
    {
        None, Top, Bottom, Left, Right, InlineTop, InlineBottom, SSVLoopLeft, SSVLoopRight
    }

    public enum Section
    {
        Inlet, Outlet, Manifold, Component, Inline
    }

    public enum TeeRotationEnum
    {
        HorizontalUp, HorizontalDown, VerticalLeft, VerticalRight
    }

    public enum ElbowRotationEnum
    {
        UpRight, RightDown, DownLeft, LeftUp
    }

    public enum ClipboardAction
    {
        Copy, Cut
    }

    public enum SchemSelectBoxForMultPosModeEnum
    {
        Upstream, Downstream
    }

    /// <summary>
    /// MainUICore keeps a field of this type but reads no member of it.
    /// </summary>
    public enum IsolatedStorageDialogMode
    {
    }
}
