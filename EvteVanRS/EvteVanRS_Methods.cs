/*
 * Reads strings, bitmaps and icons from resource sets embedded in the executing assembly, and
 * writes .resx files built from image files and a sample string. EvteVanRS_ObjectHandles creates
 * one EvteVanRS_Methods and hands it a reference back to itself through oHrs, so each object can
 * reach the other. GetObj then returns either object by enum value. Every read builds a new
 * ResourceManager, so nothing is cached between calls.
 */
using System;
using System.Text;
//USING STATEMENTS
using System.Resources;
using System.Reflection; //GetExecutingAssembly
using System.Threading; //Thread
using System.Diagnostics; //Debug

namespace EvteVan.EvteVanRS
{
	public class EvteVanRS_Methods
	{
		#region Local Object Handles
		private EvteVanRS_ObjectHandles mvarP_oObjectHandles = null;
		#endregion

		#region Get String From Res
		/// <summary>
		/// Uses the current UI culture implicitly. ResourceManager returns null when the name is
		/// absent and throws MissingManifestResourceException when no resource set with that base
		/// name can be found.
		/// </summary>
		public string EvteVanGetStringFromRes(string strName)
		{
			ResourceManager oRM = new ResourceManager("EvteVan.EvteVanRS_Strings", Assembly.GetExecutingAssembly());
			return oRM.GetString(strName);
		}
		#endregion
		#region GetBitmapFromRes
		/// <summary>
		/// Looks up the name for the thread's UI culture, falling back to the neutral resources. A
		/// missing name yields null. A stored object of another type makes the cast throw
		/// InvalidCastException.
		/// </summary>
		public System.Drawing.Bitmap EvteVanGetBitmapFromRes(string strName)
		{
			ResourceManager oRM = new ResourceManager("EvteVan.EvteVanRS_Bitmaps", Assembly.GetExecutingAssembly());
			System.Globalization.CultureInfo oCI = Thread.CurrentThread.CurrentUICulture;
			return (System.Drawing.Bitmap)oRM.GetObject(strName, oCI);
		}
		#endregion
		#region GetIconFromRes
		public System.Drawing.Icon EvteVanGetIconFromRes(string strName)
		{
			ResourceManager oRM = new ResourceManager("EvteVan.EvteVanRS_Icons", Assembly.GetExecutingAssembly());
			System.Globalization.CultureInfo oCI = Thread.CurrentThread.CurrentUICulture;
			return (System.Drawing.Icon)oRM.GetObject(strName, oCI);
		}
		#endregion


		#region Write Bitmaps To Res
		/// <summary>
		/// Replaces the target .resx with a single bitmap entry. Generate must run before Close for
		/// the file to be written. The bitmap is disposed only after both.
		/// </summary>
		public void EvteVanWriteBitmapsToRes()
		{
			System.Resources.ResXResourceWriter rsxw = new System.Resources.ResXResourceWriter("F:\\DEV\\dotNet\\Components\\InHouse\\DLLs\\EvteVanRS\\EvteVanRS_Bitmaps.resx");
			System.Drawing.Bitmap objImage = new System.Drawing.Bitmap("F:\\DEV\\dotNet\\Images\\Fw\\Fw_Icon.bmp");
			rsxw.AddResource("Fw_Icon", objImage);
			rsxw.Generate();
			rsxw.Close();
			objImage.Dispose();
		}
		#endregion
		#region Write Icons To Res
		/// <summary>
		/// Adds four icons, each under its own key, and disposes each one right after it is added.
		/// A single Generate call then writes all four entries.
		/// </summary>
		public void EvteVanWriteIconsToRes()
		{
			System.Resources.ResXResourceWriter rsxw = new System.Resources.ResXResourceWriter("F:\\DEV\\dotNet\\Components\\InHouse\\DLLs\\EvteVanRS\\EvteVanRS_Icons.resx");

			System.Drawing.Icon objIcon = new System.Drawing.Icon("F:\\DEV\\dotNet\\Images\\Fw\\Fw.ico");
			rsxw.AddResource("Fw_Icon", objIcon);
			objIcon.Dispose();

			objIcon = new System.Drawing.Icon("F:\\DEV\\dotNet\\Images\\Fw\\Fw_Male.ico");
			rsxw.AddResource("Fw_Male", objIcon);
			objIcon.Dispose();

			objIcon = new System.Drawing.Icon("F:\\DEV\\dotNet\\Images\\Fw\\Fw_Female.ico");
			rsxw.AddResource("Fw_Female", objIcon);
			objIcon.Dispose();

			objIcon = new System.Drawing.Icon("F:\\DEV\\dotNet\\Images\\Fw\\Fw_MOTD.ico");
			rsxw.AddResource("Fw_MOTD", objIcon);
			objIcon.Dispose();

			rsxw.Generate();
			rsxw.Close();
		}
		#endregion
		#region Write Strings To Res
		/// <summary>
		/// Writes one name/value string pair into the target .resx, replacing its contents.
		/// </summary>
		public void EvteVanWriteStringsToRes()
		{
			ResXResourceWriter rsxw = new ResXResourceWriter("C:\\Documents and Settings\\Sample User\\My Documents\\My .Net Development\\Projects\\EvteVan\\EvteVan_Resources\\EvteVanRS_Strings.resx");
			string strName = "NameX";
			string strValue = "ValueX";
			rsxw.AddResource(strName, strValue);
			rsxw.Generate();
			rsxw.Close();
		}
		#endregion



		#region P_oObjectHandles
		/// <summary>
		/// Set by the EvteVanRS_ObjectHandles constructor to the instance that created this object.
		/// </summary>
		public EvteVanRS_ObjectHandles oHrs
		{
			set { mvarP_oObjectHandles = value; }
			get { return mvarP_oObjectHandles; }
		}
		#endregion
	}
	#region Object Handles
	public enum enuObjectHandle
	{
		ohObjectHandles = 0,
		ohMethods = 1
	}

	public class EvteVanRS_ObjectHandles
	{
		EvteVanRS_ObjectHandles oObjectHandles = null;
		EvteVanRS_Methods oMethods = null;

		public EvteVanRS_ObjectHandles()
		{
			oObjectHandles = this;
			oMethods = new EvteVanRS_Methods();
			oMethods.oHrs = this;
		}


		/// <summary>
		/// Any value outside the two enum members, such as (enuObjectHandle)2, falls through and
		/// returns null.
		/// </summary>
		public object GetObj(enuObjectHandle eHdl)
		{
			switch (eHdl)
			{
				case enuObjectHandle.ohObjectHandles:
					return oObjectHandles;
				case enuObjectHandle.ohMethods:
					return oMethods;
			}
			return null;
		}

	}
	#endregion


}
