/*
 * Enumerations naming the choices a manifold component can take: its layout, the functions of an
 * SSV position, the SSV outlet type and the actuator. No member has an explicit value, so each
 * member's underlying integer is its position in the list, and inserting or reordering members
 * changes the numbers of every later one.
 */
namespace CalsaNexInterfaces
{
    /// <summary>
    /// Most layout families come in blocks of five members: Thru, Left, Right, InlineStart and
    /// InlineEnd. Utils sorts members through explicit lists, so a member added here falls to the
    /// default branch of each switch until it is listed there.
    /// </summary>
    public enum Schem
    {
        Empty,
        IsoThru,
        Iso,
        PurgeThru,
        PurgeLeft,
        PurgeRight,
        PurgeInlineStart,
        PurgeInlineEnd,
        TBotThru,
        TBotLeft,
        TBotRight,
        TBotInlineStart,
        TBotInlineEnd,
        TTopThru,
        TTopLeft,
        TTopRight,
        TTopInlineStart,
        TTopInlineEnd,
        BowBotThru,
        BowBotLeft,
        BowBotRight,
        BowBotInlineStart,
        BowBotInlineEnd,
        BowTopThru,
        BowTopLeft,
        BowTopRight,
        BowTopInlineStart,
        BowTopInlineEnd,
        ThreeWayThru,
        ThreeWayLeft,
        ThreeWayRight,
        ThreeWayInlineStart,
        ThreeWayInlineEnd,
        IOUp,
        IODown,
        IOLeft,
        IORight,
        Spool,
        ManSpool,
        UpThru,
        UpLeft,
        UpRight,
        UpInlineStart,
        UpInlineEnd,
        DownThru,
        DownLeft,
        DownRight,
        DownInlineStart,
        DownInlineEnd,
        ThruThru,
        ThruLeft,
        ThruRight,
        ThruInlineStart,
        ThruInlineEnd,
        EndUp,
        EndDown,
        EndThru,
        EndLeft,
        EndRight,
        EndInlineStart,
        EndInlineEnd,
        MultiPosition,
        SSV,
        ChannelContinuation
    }

    /// <summary>
    /// Empty is the last member here, so default(SSVFunctionality), and any field of this type that
    /// is never set, is SSVLeft rather than Empty.
    /// </summary>
    public enum SSVFunctionality
    {
        SSVLeft,
        SSVRight,
        SSVThru,
        SSVLeftFlipped,
        SSVRightFlipped,
        SSVThruFlipped,
        SSVCapLeft,
        SSVCapRight,
        SSVCapLeftFlipped,
        SSVCapRightFlipped,
        SSVCapLeftWithSpool,
        SSVCapRightWithSpool,
        SSVCapLeftWithSpoolFlipped,
        SSVCapRightWithSpoolFlipped,
        SSVAnalyzer,
        SSVHeader,
        SSVAnalyzerFlipped,
        SSVHeaderFlipped,
        SSVContained,
        SSVContainedFlipped,
        SSVThruOutlet,
        SSVThruOutletFlipped,
        SSVLeftOutlet,
        SSVLeftOutletFlipped,
        SSVAnalyzerNPT,
        SSVAnalyzerNPTFlipped,
        SSVHeaderNPT,
        SSVHeaderNPTFlipped,
        Empty,
    }

    public enum SSVOutletTypeEnum
    {
        MPC,
        NPT,
    }

    public enum Actuator
    {
        Empty,
        PneumaticActuator,
        FullRotManualActuator,
        HalfRotManualActuator,
        SolenoidActuator,
    }
}
