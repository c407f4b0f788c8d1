/*
 * Small option sets for port role, flow arrow, IO fitting and top port. In each, the first member
 * is the default value. Members added later follow the original ones, and a member written
 * "Name = Other" is a second name for Other's number.
 */
namespace CalsaNexInterfaces
{
  public enum Port
  {
    UpstreamPort, ManifoldPort, DownstreamPort,
    NotSet, Open, NA, SideFlowPath, CenterFlowPath,
    Inlet = UpstreamPort, Manifold = ManifoldPort, Outlet = DownstreamPort
  }

  public enum MPCFlowDirection
  {
    Empty, ArrowDown, ArrowUp,
    Upstream = ArrowUp, Downstream = ArrowDown, RightToLeft = ArrowUp
  }

  public enum IOFittingType
  {
    None, Belvotra0125in, Belvotra0250in, Belvotra3mm, Belvotra6mm,
    NotSet = None,
    QtrInchFitting = Belvotra0125in, HalfInchFitting = Belvotra0250in, ThreeMmFitting = Belvotra3mm, SixMmFitting = Belvotra6mm
  }

  public enum TopPortType
  {
    Either, Center, Side,
    NotSet,
    SideAndCenter = Either
  }
}
