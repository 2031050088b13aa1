/*
 * Locates the bearing database file in the current working directory, opens it and checks its
 * version. If the version is wrong, it runs the updater once. The static constructor first copies
 * the file there from the application folder when only that folder has one.
 */
using System.IO;

using Dalnolix.MAINTraq.Rodamientos;
using Dalnolix.MAINTraq.Rodamientos.Business;

namespace Dalnolix.MAINTraq.Rodamientos.Service
{
	public class RodamientoDBService
	{ 
		protected static RodamientoDBBusiness mRodamientoDBBusiness;
		private static string DataPath;
		private static string AppPath;
		private const int VERSION_ACTUAL = 2;

		public RodamientoDBService()
		{
		}

		static RodamientoDBService()
		{
			mRodamientoDBBusiness = new RodamientoDBBusiness();
			DataPath = Directory.GetCurrentDirectory();
			AppPath = System.Windows.Forms.Application.StartupPath;

			// An existing file in the working directory is never overwritten. If neither folder
			// has the file, nothing is copied and opening fails later.
			if (File.Exists(DataPath + "\\MAINTraq-Rodamientos.mdb") == false)
				if (File.Exists(AppPath + "\\MAINTraq-Rodamientos.mdb") == true)
					File.Copy(AppPath + "\\MAINTraq-Rodamientos.mdb", DataPath + "\\MAINTraq-Rodamientos.mdb");
		}

		#region Funciones
		/// <summary>
		/// Returns true only when the database opens at VERSION_ACTUAL, possibly after one update.
		/// On false, TextoError holds ErrorAbrirBD or ErrorVersionBD.
		/// </summary>
		public static bool SelectDataBase(ref object TextoError)
		{
			string connexion;

			connexion = "Provider=Microsoft.Jet.OLEDB.4.0 ;Data Source=" + DataPath + "\\MAINTraq-Rodamientos.mdb;JET OLEDB:DataBase Password=<database-password>;";
			if (mRodamientoDBBusiness.SelectDataBase(connexion))
			{
				if (GetDataBaseVersion() == VERSION_ACTUAL)
					return true;

				// The database is closed before the updater runs on the same file. A retry that
				// still has the wrong version closes it again.
				mRodamientoDBBusiness.CloseDataBase();
				if (Dalnolix.MAINTraq.Rodamientos.UpdateDbRodamientos.ActualizadorRodamientos.Actualizar(connexion))
				{
					if (mRodamientoDBBusiness.SelectDataBase(connexion))
					{
						if (GetDataBaseVersion() == VERSION_ACTUAL)
							return true;

						mRodamientoDBBusiness.CloseDataBase();
					}
				}
				TextoError = "ErrorVersionBD";
			}
			else
				TextoError = "ErrorAbrirBD";
			return false;
		}
		public static bool CloseDataBase()
		{
			return mRodamientoDBBusiness.CloseDataBase();
		}
		public static int GetDataBaseVersion()
		{
			return mRodamientoDBBusiness.GetDataBaseVersion();
		}
		#endregion
	}
}
