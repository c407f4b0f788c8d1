/*
 * Checks the Utils predicates that sort Schem layouts into families and sides against chosen Schem
 * values. It also checks the mapping from each layout to its inline-manifold forms, over the whole
 * enumeration.
 */
using CalsaNexInterfaces;
using Xunit;

namespace CalsaNexInterfaces.Tests
{
    public class UtilsTests
    {
        [Fact]
        public void FamiliesAndSidesSortEachLayout()
        {
            Assert.True(Utils.IsTTop(Schem.TTopRight));
            // The inline-start form of the TTop layout is not counted as TTop.
            Assert.False(Utils.IsTTop(Schem.TTopInlineStart));
            Assert.True(Utils.IsManifoldLeft(Schem.BowTopLeft));
            Assert.False(Utils.IsManifoldLeft(Schem.BowTopRight));
            Assert.True(Utils.IsManifoldRight(Schem.EndRight));
            Assert.True(Utils.IsManifoldThru(Schem.ManSpool));
            // ManSpool counts as manifold-thru, but plain Spool does not.
            Assert.False(Utils.IsManifoldThru(Schem.Spool));
            Assert.True(Utils.IsManifoldLeftOrRight(Schem.ThruLeft));
            Assert.False(Utils.IsManifoldLeftOrRight(Schem.IsoThru));
            Assert.True(Utils.IsMultiPosition(Schem.SSV));
            // Iso alone is not connected to the manifold, while IsoThru is.
            Assert.False(Utils.IsConnectedToManifold(Schem.Iso));
            Assert.True(Utils.IsConnectedToManifold(Schem.IsoThru));
        }

        [Fact]
        public void ComponentReadyAndThreePortFollowTheFamilies()
        {
            Assert.True(Utils.IsComponentReady(Schem.TTopRight));
            Assert.True(Utils.IsComponentReady(Schem.EndThru));
            // UpRight and PurgeInlineStart are not component ready, even though TTopRight and
            // EndThru are.
            Assert.False(Utils.IsComponentReady(Schem.UpRight));
            Assert.False(Utils.IsComponentReady(Schem.PurgeInlineStart));
            Assert.True(Utils.Is3Port(Schem.PurgeLeft));
            Assert.True(Utils.Is3Port(Schem.ThreeWayThru));
            Assert.False(Utils.Is3Port(Schem.TBotThru));
        }

        [Fact]
        public void InlineFormsExistExactlyForTheLayoutsValidForAnInlineManifold()
        {
            // Walks every value of Schem, Empty included, so every value of the enumeration is
            // held to the rule.
            foreach (Schem schem in System.Enum.GetValues(typeof(Schem)))
            {
                // A layout is valid for an inline manifold exactly when it has both a start form
                // and an end form; Schem.Empty stands for no form.
                Assert.Equal(Utils.IsValidForInlineManifold(schem), Utils.GetInlineStartManifoldVersion(schem) != Schem.Empty);
                Assert.Equal(Utils.IsValidForInlineManifold(schem), Utils.GetInlineEndManifoldVersion(schem) != Schem.Empty);
            }
            // Sample mappings: TBotLeft starts as TBotInlineStart, and EndRight ends as
            // EndInlineEnd.
            Assert.Equal(Schem.TBotInlineStart, Utils.GetInlineStartManifoldVersion(Schem.TBotLeft));
            Assert.Equal(Schem.EndInlineEnd, Utils.GetInlineEndManifoldVersion(Schem.EndRight));
        }
    }
}
