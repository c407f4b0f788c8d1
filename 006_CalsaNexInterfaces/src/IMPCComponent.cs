/*
 * Contract for a component that holds a layout value and judges which layouts it allows.
 */
namespace CalsaNexInterfaces
{
  public interface IMPCComponent
  {
    bool AllowFunctionality(Schem schem);
    Schem schem { get; set; }
  }
}
