/*
 * Holds a single abort flag, false on construction, that code can set and read through
 * P_blnAbortProcess.
 */
namespace EvteVan.EvteVanCS
{
    public class EvteVanCS_ProcessAbortStatus
    {
        private bool mvarP_blnAbortProcess;

        public EvteVanCS_ProcessAbortStatus()
        {
            this.mvarP_blnAbortProcess = false;
        }

        public bool P_blnAbortProcess
        {
            get { return this.mvarP_blnAbortProcess; }
            set { this.mvarP_blnAbortProcess = value; }
        }

    }
}
