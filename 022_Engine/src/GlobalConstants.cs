/*
 * Markers that bracket the rules section in generated code text.
 */
namespace Engine
{
  public class GlobalConstants
  {
    public const string BeginRulesSwitch = "'------------BeginRules-----------";
    public const string EndRulesSwitch = "'-----------EndRules----------";
  }
}
