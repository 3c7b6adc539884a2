/*
 * Carries a DPI value and its scaling factor as read-only event data; only code inside this
 * assembly can create one, and its constructor sets both.
 */
using System;

namespace ObroVik.PP
{
    public class ADXDPIChangedEventArgs : EventArgs, IDisposable
    {
        private int dpi = 96;
        private float dpiFactor = 1.00F;

        public int DPI
        {
            get { return this.dpi; }
        }

        public float DPIFactor
        {
            get { return this.dpiFactor; }
        }

        /// <summary>
        /// Both values are stored as given, with no range check and no check that they agree.
        /// </summary>
        internal ADXDPIChangedEventArgs(int dpi, float dpiFactor)
        {
            this.dpi = dpi;
            this.dpiFactor = dpiFactor;
        }

        #region IDisposable Members

        void IDisposable.Dispose()
        {
        }

        #endregion
    }
}
