/*
 * Collects the generated code of one class while ConfiguratorCodeGenerator walks a configurator:
 * the object and attribute the class is for, its declarations, constructor parts, rules and raw
 * code, the code owners whose rule code it holds, and the packs of the classes nested in it.
 */
using System.Collections.Generic;
using System.Text;

namespace Engine
{
    public class ClassCodePack
    {
        #region Constructor
        public ClassCodePack(IKBObject kbo, KBObjectAttribute kboAtt)
        {
            m_kbo = kbo;
            m_kboAtt = kboAtt;
        }
        #endregion

        #region Properties
        private IKBObject m_kbo;
        /// <summary>
        /// The object the class is generated for.
        /// </summary>
        public IKBObject KBO
        {
            get { return m_kbo; }
        }

        private KBObjectAttribute m_kboAtt;
        public KBObjectAttribute KBOAtt
        {
            get { return m_kboAtt; }
        }

        private StringBuilder m_declarations = new StringBuilder();
        /// <summary>
        /// The class-level declarations (Public WithEvents ...).
        /// </summary>
        public StringBuilder Declarations
        {
            get { return m_declarations; }
        }

        private StringBuilder m_constructor = new StringBuilder();
        /// <summary>
        /// The body of the constructor: local declarations and property values.
        /// </summary>
        public StringBuilder Constructor
        {
            get { return m_constructor; }
        }

        private StringBuilder m_constructorAddHandlers = new StringBuilder();
        /// <summary>
        /// The AddHandler lines, written after the constructor body.
        /// </summary>
        public StringBuilder ConstructorAddHandlers
        {
            get { return m_constructorAddHandlers; }
        }

        private StringBuilder m_constructorEnd = new StringBuilder();
        /// <summary>
        /// What closes the constructor, after the AddHandler lines.
        /// </summary>
        public StringBuilder ConstructorEnd
        {
            get { return m_constructorEnd; }
        }

        private StringBuilder m_rules = new StringBuilder();
        /// <summary>
        /// The event handlers and rule functions.
        /// </summary>
        public StringBuilder Rules
        {
            get { return m_rules; }
        }

        private StringBuilder m_rawCode = new StringBuilder();
        /// <summary>
        /// The configurator's own code, written as it is.
        /// </summary>
        public StringBuilder RawCode
        {
            get { return m_rawCode; }
        }

        private List<ICodeOwner> m_codeOwners = new List<ICodeOwner>();
        /// <summary>
        /// The owners whose rule code was written into Rules.
        /// </summary>
        public List<ICodeOwner> CodeOwners
        {
            get { return m_codeOwners; }
        }

        private List<ClassCodePack> m_childCodePacks = new List<ClassCodePack>();
        /// <summary>
        /// The packs of the classes nested in this one.
        /// </summary>
        public List<ClassCodePack> ChildCodePacks
        {
            get { return m_childCodePacks; }
        }
        #endregion
    }
}
