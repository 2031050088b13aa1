/*
 * Opens and closes the security database through one shared SeguridadDBBusiness instance. The
 * caller can supply a connection string, or the built-in Jet OLEDB one is used. The boolean
 * results come straight from the business layer.
 */
using System.Xml.Serialization;
using Dalnolix.MAINTraq.Seguridad.Entity;
using Dalnolix.MAINTraq.Seguridad.Business;
using System.Data.SqlClient;
using System.Windows.Forms;

namespace Dalnolix.MAINTraq.Seguridad.Service
{
	/// <summary>
	/// Summary description for SeguridadDBService
	/// </summary>
	[System.Diagnostics.DebuggerStepThrough]
	public class SeguridadDBService
	{
		public SeguridadDBService()
		{
		}
		protected static SeguridadDBBusiness mSeguridadDBBusiness = new SeguridadDBBusiness();
		/// <summary>
		/// Read once at type initialization, so later changes to the working directory do not move
		/// the default database file.
		/// </summary>
		private static string DataPath = System.IO.Directory.GetCurrentDirectory();
		public static bool SelectDataBase( string entity )
		{
			return mSeguridadDBBusiness.SelectDataBase( entity );
		}
		public static bool SelectDataBase()
		{
			// Points Jet at MAINTraqSeg.mdb in the directory captured in DataPath.
			return mSeguridadDBBusiness.SelectDataBase( "Provider=Microsoft.Jet.OLEDB.4.0 ;Data Source=" + DataPath + "\\MAINTraqSeg.mdb;JET OLEDB:DataBase Password=<db-password>;" );
		}
		public static bool CloseDataBase()
		{
			return mSeguridadDBBusiness.CloseDataBase();
		}
	}
}
