/*
 * Removes null characters from strings; the handles reference it holds is not used in this class.
 */
using System;

namespace EvteVan.EvteVanCS
{
    public class EvteVanCS_StringMethods
    {
        private EvteVanCS_ObjectHandles mvarP_oObjectHandles;

        public EvteVanCS_StringMethods()
        {
        }

        ~EvteVanCS_StringMethods()
        {
        }

        public EvteVanCS_ObjectHandles oHcs
        {
            get { return this.mvarP_oObjectHandles; }
            set { this.mvarP_oObjectHandles = value; }
        }

        /// <summary>
        /// A string starting with '\0' yields ""; otherwise every '\0' is removed, so "ab\0c\0"
        /// gives "abc", and an empty string returns "".
        /// </summary>
        public String StripNullCharsFromString(String str)
        {
            string strResult = "";
            if (str.Length > 0)
            {
                if (str[0] == '\0')
                {
                    return strResult;  // Short circuit return. Causes problems otherwise.
                }
            }
            return str.Replace("\0", "");
        }

    }
}
