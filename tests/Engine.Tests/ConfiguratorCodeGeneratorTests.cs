using System.Reflection;
using Engine;
using Xunit;

namespace Engine.Tests
{
    public class ConfiguratorCodeGeneratorTests
    {
        // A cell with a plain name: its own Name reads the row's BOM, whose type does not load here.
        class Cell : MasterListCell<string>, INamedObject
        {
            public Cell() : base(null, "Col") { }
            public new string Name { get { return "Cell"; } set { } }
        }

        // The same cell under a generic type with two type arguments.
        class PairCell<TKey, TValue> : MasterListCell<string>, INamedObject
        {
            public PairCell() : base(null, "Col") { }
            public new string Name { get { return "Cell"; } set { } }
        }

        // A public declaration goes into Declarations; its constructor arguments, a specially
        // treated one too (a master list cell's Callback), belong on that same line.
        [Fact]
        public void PublicDeclarationKeepsSpecialConstructorArgumentOnItsLine()
        {
            var att = new KBObjectAttribute(false, true, false, new string[] { "Callback" });
            var pack = new ClassCodePack(null, att);
            typeof(ConfiguratorCodeGenerator).GetMethod("DeclareKBObject", BindingFlags.NonPublic | BindingFlags.Instance)
                .Invoke(new ConfiguratorCodeGenerator(null, IncludeInFileAttribute.FileTypeEnum.Both), new object[] { new Cell(), att, pack });

            Assert.StartsWith("Public WithEvents Cell As New ", pack.Declarations.ToString());
            Assert.EndsWith("(Nothing)" + System.Environment.NewLine, pack.Declarations.ToString());
            Assert.Equal("", pack.Constructor.ToString());
        }

        // VB writes one "Of" before the whole type argument list, with a comma between every two
        // arguments, equal or not.
        [Fact]
        public void GenericDeclarationWritesOneOfAndEveryComma()
        {
            var att = new KBObjectAttribute(false, true, false, new string[0]);
            var pack = new ClassCodePack(null, att);
            typeof(ConfiguratorCodeGenerator).GetMethod("DeclareKBObject", BindingFlags.NonPublic | BindingFlags.Instance)
                .Invoke(new ConfiguratorCodeGenerator(null, IncludeInFileAttribute.FileTypeEnum.Both), new object[] { new PairCell<string, string>(), att, pack });

            Assert.EndsWith("PairCell(Of System.String, System.String)()" + System.Environment.NewLine, pack.Declarations.ToString());
        }
    }
}
