/*
 * A debugger breakpoint that pairs a rule-code line number with an enabled flag and can be copied
 * by value.
 */
using System;

using System.Windows;
using System.Windows.Controls;

namespace Engine
{
    public class BreakPoint : ICloneable
    {
        #region Member Variables
        int m_lineNumber;
        bool m_enable;
        #endregion
        #region Constructors
        /// <summary>
        /// Leaves the line number at 0 and the breakpoint disabled.
        /// </summary>
        public BreakPoint()
        {
        }

        public BreakPoint(int lineNumber, bool isEnabled)
        {
            this.LineNumber = lineNumber;
            this.Enable = isEnabled;
        }
        #endregion
        #region Public Properties

        public int LineNumber
        {
            get
            {
                return m_lineNumber;
            }
            set
            {
                m_lineNumber = value;
            }
        }
        public bool Enable
        {
            get
            {
                return m_enable;
            }
            set
            {
                m_enable = value;
            }
        }
        #endregion

        #region ICloneable Members

        /// <summary>
        /// Builds a new breakpoint from the two current values. The explicit ICloneable.Clone
        /// forwards here, so both calls return the same independent copy.
        /// </summary>
        public object Clone()
        {
            return new BreakPoint(LineNumber, Enable);
        }

        object ICloneable.Clone()
        {
            return Clone();
        }

        #endregion
    }
}
