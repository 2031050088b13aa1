/*
 * Static pass-through for linking a folder to a user and unlinking it. Both calls take the folder
 * then the user, and forward them in that order to one shared CarpetasDeUsuariosBusiness instance.
 */
using System.Xml.Serialization;
using Dalnolix.MAINTraq.Seguridad.Entity;
using Dalnolix.MAINTraq.Seguridad.Business;
namespace Dalnolix.MAINTraq.Seguridad.Service
{
	/// <summary>
	/// Summary description for CarpetasDeUsuariosService
	/// </summary>
	[System.Diagnostics.DebuggerStepThrough]
	public class CarpetasDeUsuariosService
	{
		/// <summary>
		/// Built at type initialization and shared by all calls.
		/// </summary>
		private static CarpetasDeUsuariosBusiness mCarpetaDeUsuariosBusiness = new CarpetasDeUsuariosBusiness();
		public CarpetasDeUsuariosService()
		{
		}
		public static void DeleteCarpeta( int Carpeta, int Usuario )
		{
			mCarpetaDeUsuariosBusiness.DeleteCarpeta( Carpeta, Usuario );
		}
		public static void InsertCarpeta( int Carpeta, int Usuario )
		{
			mCarpetaDeUsuariosBusiness.InsertCarpeta( Carpeta, Usuario );
		}
	}
}
