using CalsaNexInterfaces;
using Xunit;

namespace CalsaNexInterfaces.Tests
{
    public class EnumJoinTests
    {
        [Fact]
        public void ExistingSchemNumbersAreKept()
        {
            Assert.Equal(8, (int)Schem.TBotThru);
            Assert.Equal(63, (int)Schem.ChannelContinuation);
            Assert.Equal(64, (int)Schem.TeeW);
        }

        [Fact]
        public void SecondNamesShareTheirMembersNumber()
        {
            Assert.Equal(Schem.Empty, Schem.NotSet);
            Assert.Equal(Schem.MultiPosition, Schem.MultiPositionContainer);
            Assert.Equal(Schem.SSV, Schem.NffMixer);
            Assert.Equal(Schem.Closed, Schem.CLOSED);
            Assert.Equal(Port.UpstreamPort, Port.Inlet);
            Assert.Equal(MPCFlowDirection.ArrowUp, MPCFlowDirection.Upstream);
            Assert.Equal(MPCFlowDirection.ArrowUp, MPCFlowDirection.RightToLeft);
            Assert.Equal(IOFittingType.Belvotra0125in, IOFittingType.QtrInchFitting);
            Assert.Equal(TopPortType.Either, TopPortType.SideAndCenter);
        }

        [Fact]
        public void ConfiguratorFunctionalityHasTheSchemNumber()
        {
            Assert.Equal((int)Schem.Rotameter, (int)MPCFunctionality.Rotameter);
            Assert.Equal((int)Schem.Unknown, (int)MPCFunctionality.Unknown);
        }

        [Fact]
        public void LayoutTestsCallAsExtensionMethods()
        {
            Assert.True(Schem.MultiPositionContainer.IsMultiPosition());
            Assert.True(Schem.TTopThru.IsManifoldThru());
            Assert.True(Schem.PurgeLeft.IsManifoldLeft());
            Assert.True(Schem.EndRight.IsManifoldRight());
            Assert.False(Schem.NotSet.IsConnectedToManifold());
            Assert.True(Schem.UpLeft.IsValidForInlineManifold());
        }
    }
}
