using CalsaNexInterfaces;
using Xunit;

namespace CalsaNexInterfaces.Tests
{
    public class PickerJoinTests
    {
        [Fact]
        public void LayoutPickerNamesMeetTheLayoutRules()
        {
            Assert.True(Schem.MULTIBotInline.IsMultiPosition());
            Assert.True(Schem.MULTITopInline.IsMultiPosition());
            Assert.True(Utils.IsConnector(Schem.ISOOff));
            Assert.True(Schem.ISONo.IsManifoldThru());
            Assert.True(Schem.EndNo.IsManifoldThru());
            Assert.False(Schem.IOForward.IsConnectedToManifold());
            Assert.True(Schem.ConnectorIn.IsManifoldRight());
            Assert.True(Schem.ConnectorOut.IsManifoldLeft());
        }
    }
}
