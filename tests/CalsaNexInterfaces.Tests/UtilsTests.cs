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
            Assert.False(Utils.IsTTop(Schem.TTopInlineStart));
            Assert.True(Utils.IsManifoldLeft(Schem.BowTopLeft));
            Assert.False(Utils.IsManifoldLeft(Schem.BowTopRight));
            Assert.True(Utils.IsManifoldRight(Schem.EndRight));
            Assert.True(Utils.IsManifoldThru(Schem.ManSpool));
            Assert.False(Utils.IsManifoldThru(Schem.Spool));
            Assert.True(Utils.IsManifoldLeftOrRight(Schem.ThruLeft));
            Assert.False(Utils.IsManifoldLeftOrRight(Schem.IsoThru));
            Assert.True(Utils.IsMultiPosition(Schem.SSV));
            Assert.False(Utils.IsConnectedToManifold(Schem.Iso));
            Assert.True(Utils.IsConnectedToManifold(Schem.IsoThru));
        }

        [Fact]
        public void ComponentReadyAndThreePortFollowTheFamilies()
        {
            Assert.True(Utils.IsComponentReady(Schem.TTopRight));
            Assert.True(Utils.IsComponentReady(Schem.EndThru));
            Assert.False(Utils.IsComponentReady(Schem.UpRight));
            Assert.False(Utils.IsComponentReady(Schem.PurgeInlineStart));
            Assert.True(Utils.Is3Port(Schem.PurgeLeft));
            Assert.True(Utils.Is3Port(Schem.ThreeWayThru));
            Assert.False(Utils.Is3Port(Schem.TBotThru));
        }

        [Fact]
        public void InlineMapsGiveTheFamilysInlineFormOrEmpty()
        {
            Assert.Equal(Schem.TBotInlineStart, Utils.GetInlineStartManifoldVersion(Schem.TBotLeft));
            Assert.Equal(Schem.UpInlineStart, Utils.GetInlineStartManifoldVersion(Schem.UpRight));
            Assert.Equal(Schem.EndInlineEnd, Utils.GetInlineEndManifoldVersion(Schem.EndRight));
            Assert.Equal(Schem.BowBotInlineEnd, Utils.GetInlineEndManifoldVersion(Schem.BowBotThru));
            Assert.Equal(Schem.Empty, Utils.GetInlineEndManifoldVersion(Schem.EndUp));
            Assert.True(Utils.IsValidForInlineManifold(Schem.DownThru));
            Assert.False(Utils.IsValidForInlineManifold(Schem.Iso));
        }
    }
}
