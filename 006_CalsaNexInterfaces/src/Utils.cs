/*
 * Stateless static tests that sort Schem layouts into families and sides, plus two maps from a
 * plain layout to its inline start or inline end form. Each test is an explicit switch, so it
 * matches only the members it lists, and the InlineStart and InlineEnd members never pass any
 * family test. IsComponentReady and Is3Port are built by combining the family tests. No state is
 * shared and the methods can be called in any order. The tests the program calls on a value
 * (schem.IsMultiPosition()) are extension methods; each can still be called as Utils.X(schem).
 */
namespace CalsaNexInterfaces
{
  public static class Utils
  {
    /// <summary>
    /// True for the Thru, Left and Right forms of Purge and ThreeWay. The single | evaluates both
    /// tests, which changes nothing because neither has side effects.
    /// </summary>
    public static bool Is3Port(Schem schem)
    {
        return IsPurge(schem) | IsThreeWay(schem);
    }

    public static bool IsPurge(Schem schem)
    {
        switch (schem)
        {
            case Schem.PurgeThru:
            case Schem.PurgeLeft:
            case Schem.PurgeRight:
                return true;
            default:
                return false;
        }
    }

    public static bool IsTTop(Schem schem)
    {
        switch (schem)
        {
            case Schem.TTopThru:
            case Schem.TTopLeft:
            case Schem.TTopRight:
                return true;
            default:
                return false;
        }
    }

    public static bool IsTBot(Schem schem)
    {
        switch (schem)
        {
            case Schem.TBotThru:
            case Schem.TBotLeft:
            case Schem.TBotRight:
                return true;
            default:
                return false;
        }
    }

    public static bool IsBowTop(Schem schem)
    {
        switch (schem)
        {
            case Schem.BowTopThru:
            case Schem.BowTopLeft:
            case Schem.BowTopRight:
                return true;
            default:
                return false;
        }
    }

    public static bool IsBowBot(Schem schem)
    {
        switch (schem)
        {
            case Schem.BowBotThru:
            case Schem.BowBotLeft:
            case Schem.BowBotRight:
                return true;
            default:
                return false;
        }
    }

    /// <summary>
    /// Iso has no Left or Right form, so this family is only IsoThru and Iso.
    /// </summary>
    public static bool IsIso(Schem schem)
    {
        switch (schem)
        {
            case Schem.IsoThru:
            case Schem.Iso:
                return true;
            default:
                return false;
        }
    }

    /// <summary>
    /// Unlike the other families, End also includes EndUp and EndDown besides its Thru, Left and
    /// Right forms, but not EndInlineStart or EndInlineEnd.
    /// </summary>
    public static bool IsEnd(Schem schem)
    {
        switch (schem)
        {
            case Schem.EndUp:
            case Schem.EndDown:
            case Schem.EndThru:
            case Schem.EndLeft:
            case Schem.EndRight:
                return true;
            default:
                return false;
        }
    }

    /// <summary>
    /// Connectors are Spool, ManSpool and the Thru, Left and Right forms of the Up, Down and Thru
    /// families. The IO layouts are not included.
    /// </summary>
    public static bool IsConnector(Schem schem)
    {
        switch (schem)
        {
            case Schem.Spool:
            case Schem.ManSpool:
            case Schem.UpThru:
            case Schem.UpLeft:
            case Schem.UpRight:
            case Schem.DownThru:
            case Schem.DownLeft:
            case Schem.DownRight:
            case Schem.ThruThru:
            case Schem.ThruLeft:
            case Schem.ThruRight:
                return true;
            default:
                return false;
        }
    }

    public static bool IsThreeWay(Schem schem)
    {
        switch (schem)
        {
            case Schem.ThreeWayThru:
            case Schem.ThreeWayLeft:
            case Schem.ThreeWayRight:
                return true;
            default:
                return false;
        }
    }

    /// <summary>
    /// True for any layout in the BowBot, BowTop, Iso, TBot, TTop, Purge, ThreeWay or End family.
    /// Connectors, spools, IO layouts, inline forms, MultiPosition, SSV and Empty give false. For
    /// example, TTopRight gives true and UpRight gives false.
    /// </summary>
    public static bool IsComponentReady(Schem schem)
    {
        if (IsBowBot(schem) ||
          IsBowTop(schem) ||
          IsIso(schem) ||
          IsTBot(schem) ||
          IsTTop(schem) ||
          IsPurge(schem) ||
          IsThreeWay(schem) ||
          IsEnd(schem))
            return true;
        return false;
    }

    /// <summary>
    /// Only the members listed here give false; every other member gives true. That includes
    /// IsoThru, ManSpool, IOLeft, IORight, ChannelContinuation and every inline start or end form.
    /// As a result, Iso and IsoThru give different answers, and so do Spool and ManSpool.
    /// </summary>
    public static bool IsConnectedToManifold(this Schem schem)
    {
        switch (schem)
        {
            case Schem.Empty:
            case Schem.Iso:
            case Schem.IOUp:
            case Schem.IODown:
            case Schem.Spool:
            case Schem.EndUp:
            case Schem.EndDown:
            case Schem.MultiPosition:
            case Schem.SSV:
                return false;
            default:
                return true;
        }
    }

    /// <summary>
    /// Matches exactly the union of the lists in IsManifoldLeft and IsManifoldRight, written out as
    /// one list. When a family is added, all three switches have to be updated together.
    /// </summary>
    public static bool IsManifoldLeftOrRight(Schem schem)
    {
            switch (schem)
            {
                case Schem.PurgeLeft:
                case Schem.PurgeRight:
                case Schem.TBotLeft:
                case Schem.TBotRight:
                case Schem.TTopLeft:
                case Schem.TTopRight:
                case Schem.BowBotLeft:
                case Schem.BowBotRight:
                case Schem.BowTopLeft:
                case Schem.BowTopRight:
                case Schem.ThreeWayLeft:
                case Schem.ThreeWayRight:
                case Schem.UpLeft:
                case Schem.UpRight:
                case Schem.DownLeft:
                case Schem.DownRight:
                case Schem.ThruLeft:
                case Schem.ThruRight:
                case Schem.EndLeft:
                case Schem.EndRight:
                    return true;
                default:
                    return false;
            }
      }
    
    /// <summary>
    /// Covers the Thru member of every family that has one, plus IsoThru and ManSpool. Spool, Iso
    /// and the inline forms give false, so some layouts are neither Thru nor Left or Right.
    /// </summary>
    public static bool IsManifoldThru(this Schem schem)
    {
            switch (schem)
            {
                case Schem.IsoThru:
                case Schem.PurgeThru:
                case Schem.TBotThru:
                case Schem.TTopThru:
                case Schem.BowBotThru:
                case Schem.BowTopThru:
                case Schem.ThreeWayThru:
                case Schem.ManSpool:
                case Schem.UpThru:
                case Schem.DownThru:
                case Schem.ThruThru:
                case Schem.EndThru:
                    return true;
                default:
                    return false;
            }
      }

    public static bool IsManifoldLeft(this Schem schem)
    {
        switch (schem)
        {
            case Schem.PurgeLeft:
            case Schem.TBotLeft:
            case Schem.TTopLeft:
            case Schem.BowBotLeft:
            case Schem.BowTopLeft:
            case Schem.ThreeWayLeft:
            case Schem.UpLeft:
            case Schem.DownLeft:
            case Schem.ThruLeft:
            case Schem.EndLeft:
                return true;
            default:
                return false;
        }
    }

    public static bool IsManifoldRight(this Schem schem)
    {
        switch (schem)
        {
            case Schem.PurgeRight:
            case Schem.TBotRight:
            case Schem.TTopRight:
            case Schem.BowBotRight:
            case Schem.BowTopRight:
            case Schem.ThreeWayRight:
            case Schem.UpRight:
            case Schem.DownRight:
            case Schem.ThruRight:
            case Schem.EndRight:
                return true;
            default:
                return false;
        }
    }

    /// <summary>
    /// Accepts only MultiPosition and SSV. Both are also in the list that IsConnectedToManifold
    /// reports as not connected.
    /// </summary>
    public static bool IsMultiPosition(this Schem schem)
    {
        switch (schem)
        {
            case Schem.MultiPosition:
            case Schem.SSV:
                return true;
            default:
                return false;
        }
    }

    /// <summary>
    /// Accepts the Thru, Left and Right forms of the ten families that have inline members. It
    /// rejects Iso, IsoThru, the spools, the IO layouts, EndUp, EndDown and the inline forms
    /// themselves. It returns true for exactly the inputs for which both Get methods below return
    /// something other than Empty.
    /// </summary>
    public static bool IsValidForInlineManifold(this Schem schem)
    {
      switch (schem)
      {
        case Schem.PurgeThru:
        case Schem.PurgeLeft:
        case Schem.PurgeRight:
        case Schem.TBotThru:
        case Schem.TBotLeft:
        case Schem.TBotRight:
        case Schem.TTopThru:
        case Schem.TTopLeft:
        case Schem.TTopRight:
        case Schem.BowBotThru:
        case Schem.BowBotLeft:
        case Schem.BowBotRight:
        case Schem.BowTopThru:
        case Schem.BowTopLeft:
        case Schem.BowTopRight:
        case Schem.ThreeWayThru:
        case Schem.ThreeWayLeft:
        case Schem.ThreeWayRight:
        case Schem.UpThru:
        case Schem.UpLeft:
        case Schem.UpRight:
        case Schem.DownThru:
        case Schem.DownLeft:
        case Schem.DownRight:
        case Schem.ThruThru:
        case Schem.ThruLeft:
        case Schem.ThruRight:
        case Schem.EndThru:
        case Schem.EndLeft:
        case Schem.EndRight:
          return true;
        default:
          return false;
      }
    }

    /// <summary>
    /// Maps any Thru, Left or Right form to its family's InlineStart member and drops the side:
    /// TBotLeft, TBotThru and TBotRight all give TBotInlineStart. Any other input, including an
    /// inline member, gives Empty, which is how this method signals that no inline form exists.
    /// </summary>
    public static Schem GetInlineStartManifoldVersion(Schem schem)
    {
      switch (schem)
      {
        case Schem.BowBotThru:
        case Schem.BowBotLeft:
        case Schem.BowBotRight:
          return Schem.BowBotInlineStart;
        case Schem.BowTopThru:
        case Schem.BowTopLeft:
        case Schem.BowTopRight:
          return Schem.BowTopInlineStart;
        case Schem.DownThru:
        case Schem.DownLeft:
        case Schem.DownRight:
          return Schem.DownInlineStart;
        case Schem.EndThru:
        case Schem.EndLeft:
        case Schem.EndRight:
          return Schem.EndInlineStart;
        case Schem.PurgeThru:
        case Schem.PurgeLeft:
        case Schem.PurgeRight:
          return Schem.PurgeInlineStart;
        case Schem.TBotThru:
        case Schem.TBotLeft:
        case Schem.TBotRight:
          return Schem.TBotInlineStart;
        case Schem.ThreeWayThru:
        case Schem.ThreeWayLeft:
        case Schem.ThreeWayRight:
          return Schem.ThreeWayInlineStart;
        case Schem.ThruThru:
        case Schem.ThruLeft:
        case Schem.ThruRight:
          return Schem.ThruInlineStart;
        case Schem.TTopThru:
        case Schem.TTopLeft:
        case Schem.TTopRight:
          return Schem.TTopInlineStart;
        case Schem.UpThru:
        case Schem.UpLeft:
        case Schem.UpRight:
          return Schem.UpInlineStart;
        // Empty input also returns Empty, so the result alone cannot tell an empty cell apart from
        // a layout that has no inline form.
        default:
          return Schem.Empty;
      }
    }

    /// <summary>
    /// Mirrors the start mapping over the same thirty inputs but returns each family's InlineEnd
    /// member. For example, EndRight gives EndInlineEnd and EndUp gives Empty.
    /// </summary>
    public static Schem GetInlineEndManifoldVersion(Schem schem)
    {
      switch (schem)
      {
        case Schem.BowBotThru:
        case Schem.BowBotLeft:
        case Schem.BowBotRight:
          return Schem.BowBotInlineEnd;
        case Schem.BowTopThru:
        case Schem.BowTopLeft:
        case Schem.BowTopRight:
          return Schem.BowTopInlineEnd;
        case Schem.DownThru:
        case Schem.DownLeft:
        case Schem.DownRight:
          return Schem.DownInlineEnd;
        case Schem.EndThru:
        case Schem.EndLeft:
        case Schem.EndRight:
          return Schem.EndInlineEnd;
        case Schem.PurgeThru:
        case Schem.PurgeLeft:
        case Schem.PurgeRight:
          return Schem.PurgeInlineEnd;
        case Schem.TBotThru:
        case Schem.TBotLeft:
        case Schem.TBotRight:
          return Schem.TBotInlineEnd;
        case Schem.ThreeWayThru:
        case Schem.ThreeWayLeft:
        case Schem.ThreeWayRight:
          return Schem.ThreeWayInlineEnd;
        case Schem.ThruThru:
        case Schem.ThruLeft:
        case Schem.ThruRight:
          return Schem.ThruInlineEnd;
        case Schem.TTopThru:
        case Schem.TTopLeft:
        case Schem.TTopRight:
          return Schem.TTopInlineEnd;
        case Schem.UpThru:
        case Schem.UpLeft:
        case Schem.UpRight:
          return Schem.UpInlineEnd;
        default:
          return Schem.Empty;
      }
    }
  }
}
