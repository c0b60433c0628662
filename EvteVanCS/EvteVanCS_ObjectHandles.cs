/*
 * Acts as a registry that creates one display, one file and one string helper and gives each a
 * reference back to itself. Helpers reach their siblings by calling GetObj on that reference with
 * an enum value and casting the returned object, as the file helper does to report errors.
 * DestroyObjects, also run by the finalizer, clears the three helpers, after which GetObj returns
 * null for them.
 */
using System;

namespace EvteVan.EvteVanCS
{
    /// <summary>
    /// ohMsg equals ohDisplayMethods (2), and ohFS and ohMethods equal ohFileMethods (1), so GetObj
    /// returns the same helper for each alias.
    /// </summary>
    public enum enuObjectHandle
    {
        ohObjectHandles = 0,
        ohFileMethods = 1,
        ohDisplayMethods = 2,
        ohStringMethods = 3,
        ohMsg = ohDisplayMethods,
        ohFS = ohFileMethods,
        ohMethods = ohFileMethods
    }
    [System.CLSCompliant(true)]
    public class EvteVanCS_ObjectHandles
    {
        private EvteVanCS_DisplayMethods oDisplayMethods;
        private EvteVanCS_FileMethods oFileMethods;
        private EvteVanCS_StringMethods oStringMethods;

        /// <summary>
        /// Holds this instance so GetObj(ohObjectHandles) can return the registry itself.
        /// </summary>
        private object oObjectHandles;

        public EvteVanCS_ObjectHandles()
        {
            //Initialize objects
            this.oObjectHandles = this;
            this.oDisplayMethods = new EvteVanCS_DisplayMethods();
            this.oDisplayMethods.oHcs = this;
            this.oFileMethods = new EvteVanCS_FileMethods();
            this.oFileMethods.oHcs = this;
            this.oStringMethods = new EvteVanCS_StringMethods();
            this.oStringMethods.oHcs = this;
        }

        ~EvteVanCS_ObjectHandles()
        {
            this.DestroyObjects();
        }

        public void DestroyObjects()
        {
            this.oDisplayMethods = null;
            this.oFileMethods = null;
            this.oStringMethods = null;
        }

        /// <summary>
        /// Callers must cast the result; any value outside 0 to 3 returns null.
        /// </summary>
        public object GetObj(enuObjectHandle eHdl)
        {
            switch (eHdl)
            {
                case enuObjectHandle.ohObjectHandles: return this.oObjectHandles;
                case enuObjectHandle.ohFileMethods: return this.oFileMethods;
                case enuObjectHandle.ohDisplayMethods: return this.oDisplayMethods;
                case enuObjectHandle.ohStringMethods: return this.oStringMethods;
                default: return null;
            }
        }

    }
}
