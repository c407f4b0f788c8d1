/*
 * Small option sets for port role, flow arrow, IO fitting and top port. In each, the first member
 * is the default value.
 */
namespace CalsaNexInterfaces
{
  public enum Port
  {
    UpstreamPort, ManifoldPort, DownstreamPort
  }

  public enum MPCFlowDirection
  {
    Empty, ArrowDown, ArrowUp
  }

  public enum IOFittingType
  {
    None, Belvotra0125in, Belvotra0250in, Belvotra3mm, Belvotra6mm
  }

  public enum TopPortType
  {
    Either, Center, Side
  }
}
