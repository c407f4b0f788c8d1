/*
 * Tells whether the engine runs with partial trust (as a program run from the web in the
 * browser's sandbox), where files, the registry and other programs can't be reached.
 */
using System;

namespace Engine
{
    public class TrustDetection
    {
        /// <summary>
        /// The one instance; the trust of the running program doesn't change.
        /// </summary>
        public static readonly TrustDetection _me = new TrustDetection();

        private bool m_isPartialTrust;

        private TrustDetection()
        {
            m_isPartialTrust = !AppDomain.CurrentDomain.IsFullyTrusted;
        }

        /// <summary>
        /// True when the program's application domain is not fully trusted.
        /// </summary>
        public bool IsPartialTrust
        {
            get { return m_isPartialTrust; }
        }
    }
}
