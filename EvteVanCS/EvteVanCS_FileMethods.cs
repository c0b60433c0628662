/*
 * Wraps System.IO path, file and directory calls so that none of them throws to the caller. Each
 * method catches any exception, asks the shared handles object behind oHcs for the display helper,
 * shows the error through DisplayError, and returns an empty string or false instead. This makes
 * oHcs a precondition for the error path: the EvteVanCS_ObjectHandles constructor sets it, and if
 * it is unset the catch block itself fails. Callers tell success from failure only by those
 * default return values.
 */
using System;
using System.IO;

namespace EvteVan.EvteVanCS
{
    public class EvteVanCS_FileMethods
    {
        /// <summary>
        /// Set by EvteVanCS_ObjectHandles; used only inside catch blocks to reach the display
        /// helper.
        /// </summary>
        private EvteVanCS_ObjectHandles mvarP_oObjectHandles;

        public EvteVanCS_FileMethods()
        {
        }
        ~EvteVanCS_FileMethods()
        {
        }
        public EvteVanCS_ObjectHandles oHcs
        {
            get { return this.mvarP_oObjectHandles; }
            set { this.mvarP_oObjectHandles = value; }
        }

        /// <summary>
        /// For "C:\\data\\report.txt" this returns "report"; on an exception the result stays "".
        /// </summary>
        public string GetBaseNameFromPath(string filepath)
        {
            string strBaseName = "";
            try
            {
                strBaseName = Path.GetFileNameWithoutExtension(filepath);
            }
            catch (Exception e)
            {
                ((EvteVanCS_DisplayMethods)this.oHcs.GetObj(enuObjectHandle.ohDisplayMethods)).DisplayError(e);
            }
            return strBaseName;
        }
        /// <summary>
        /// For "C:\\data\\report.txt" this returns ".txt"; a name with no extension gives "".
        /// </summary>
        public string GetExtNameFromPath(string filepath)
        {
            string strExtName = "";
            try
            {
                strExtName = Path.GetExtension(filepath);
            }
            catch (Exception e)
            {
                ((EvteVanCS_DisplayMethods)this.oHcs.GetObj(enuObjectHandle.ohDisplayMethods)).DisplayError(e);
            }
            return strExtName;
        }
        /// <summary>
        /// A path whose first character is '\0' returns "" at once, without calling
        /// Path.GetFileName or reaching the error display.
        /// </summary>
        public string GetFileNameFromPath(string filepath)
        {
            string strFileName = "";
            if (filepath.Length > 0)
            {
                if (filepath[0] == '\0')
                {
                    return strFileName;  // Short circuit return. Causes problems otherwise.
                }
            }
            try
            {
                strFileName = Path.GetFileName(filepath);
            }
            catch (Exception e)
            {
                ((EvteVanCS_DisplayMethods)this.oHcs.GetObj(enuObjectHandle.ohDisplayMethods)).DisplayError(e);
            }
            return strFileName;
        }
        /// <summary>
        /// An empty path skips Path.GetDirectoryName and returns ""; a root such as "C:\\" makes
        /// GetDirectoryName return null, which is passed back as is.
        /// </summary>
        public string GetDirectoryFromPath(string filepath)
        {
            string strDirectory = "";
            try
            {
                if (filepath.Length > 0)
                {
                    strDirectory = Path.GetDirectoryName(filepath);
                }
            }
            catch (Exception e)
            {
                ((EvteVanCS_DisplayMethods)this.oHcs.GetObj(enuObjectHandle.ohDisplayMethods)).DisplayError(e);
            }
            return strDirectory;
        }
        /// <summary>
        /// Joins with a literal backslash, so "C:\\out" and "logs" give and return "C:\\out\\logs";
        /// Directory.CreateDirectory also builds missing parents and does not fail if the folder
        /// already exists.
        /// </summary>
        public string CreateFolderBelowPath(string directorypath, string folder)
        {
            string strResult = "";
            try
            {
                Directory.CreateDirectory(directorypath + "\\" + folder);
                strResult = directorypath + "\\" + folder;
            }
            catch (Exception e)
            {
                ((EvteVanCS_DisplayMethods)this.oHcs.GetObj(enuObjectHandle.ohDisplayMethods)).DisplayError(e);
            }
            return strResult;
        }
        public Boolean FileExists(string filepath)
        {
            Boolean blnResult = false;
            try
            {
                blnResult = File.Exists(filepath);
            }
            catch (Exception e)
            {
                ((EvteVanCS_DisplayMethods)this.oHcs.GetObj(enuObjectHandle.ohDisplayMethods)).DisplayError(e);
            }
            return blnResult;
        }
        /// <summary>
        /// File.Delete does not throw for a file that is absent, so this returns true in that case
        /// as well; false means an exception was caught and shown.
        /// </summary>
        public Boolean DeleteFile(string filepath)
        {
            Boolean blnResult = false;
            try
            {
                File.Delete(filepath);
                blnResult = true;
            }
            catch (Exception e)
            {
                ((EvteVanCS_DisplayMethods)this.oHcs.GetObj(enuObjectHandle.ohDisplayMethods)).DisplayError(e);
            }
            return blnResult;
        }
        public bool DirectoryExists(string dirpath)
        {
            bool blnResult = false;
            try
            {
                blnResult = Directory.Exists(dirpath);
            }
            catch (Exception e)
            {
                ((EvteVanCS_DisplayMethods)this.oHcs.GetObj(enuObjectHandle.ohDisplayMethods)).DisplayError(e);
            }
            return blnResult;
        }
        /// <summary>
        /// Returns true also when the directory already existed, since Directory.CreateDirectory
        /// accepts existing paths.
        /// </summary>
        public bool CreateDirectory(string dirpath)
        {
            bool blnResult = false;
            try
            {
                Directory.CreateDirectory(dirpath);
                blnResult = true;
            }
            catch (Exception e)
            {
                ((EvteVanCS_DisplayMethods)this.oHcs.GetObj(enuObjectHandle.ohDisplayMethods)).DisplayError(e);
            }
            return blnResult;
        }
    }
}
