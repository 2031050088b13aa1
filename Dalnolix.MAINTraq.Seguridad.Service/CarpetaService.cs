/*
 * Exposes folder operations as static methods that forward each call unchanged to one
 * CarpetaBusiness instance, which a static field shares with every caller. No checks or caching
 * happen here, so results, exceptions and null handling all come from the business layer.
 * DebuggerStepThrough makes the debugger step over these wrappers.
 */
using System.Collections;
using System.Xml.Serialization;
using Dalnolix.MAINTraq.Seguridad.Entity;
using Dalnolix.MAINTraq.Seguridad.Business;

namespace Dalnolix.MAINTraq.Seguridad.Service
{
	/// <summary>
	/// Summary description for CarpetaService
	/// </summary>
	[System.Diagnostics.DebuggerStepThrough]
	public class CarpetaService
	{
		/// <summary>
		/// Created once when the type initializes. The empty constructor never uses it, so no
		/// instance of this class is needed.
		/// </summary>
		private static CarpetaBusiness mCarpetaBusiness = new CarpetaBusiness();
		public CarpetaService()
		{
		}
		public static void DeleteCarpeta( int Carpeta )
		{
			mCarpetaBusiness.DeleteCarpeta( Carpeta );
		}
		public static void DeleteCarpeta( int Codigo, string DataBase )
		{
			mCarpetaBusiness.DeleteCarpeta( Codigo, DataBase );
		}
		public static void DeleteCarpetas( string DataBase )
		{
			mCarpetaBusiness.DeleteCarpetas( DataBase );
		}
		/// <summary>
		/// The entity is passed on by reference, so if the business layer assigns a new object to
		/// it, the caller's variable gets that object.
		/// </summary>
		public static void InsertCarpeta( ref Carpeta entity)
		{
			mCarpetaBusiness.InsertCarpeta( ref entity);
		}
		public static Carpeta GetCarpeta( int Carpeta )
		{
			return mCarpetaBusiness.GetCarpeta( Carpeta );
		}
        public static IList GetCarpetasDeDataBase( string DataBase )
        {
            return mCarpetaBusiness.GetCarpetasDeDataBase( DataBase );
        }
        public static IList GetCarpetasDeUsuario( int Usuario )
        {
            return mCarpetaBusiness.GetCarpetasDeUsuario( Usuario );
        }
		public static IList GetCarpetasDeUsuario( int Usuario, string DataBase )
        {
            return mCarpetaBusiness.GetCarpetasDeUsuario( Usuario, DataBase );
        }
		public static IList GetDataBasesDeUsuario( int Usuario )
		{
			return mCarpetaBusiness.GetDataBasesDeUsuario( Usuario );
		}
		public static IList GetDataBases()
		{
			return mCarpetaBusiness.GetDataBases();
		}
		/// <summary>
		/// Whatever the business layer returns is handed back as an untyped object.
		/// </summary>
		public static object UpdateCarpeta( string DataBaseAnterior, string DataBaseNueva )
		{
			return mCarpetaBusiness.UpdateCarpeta( DataBaseAnterior, DataBaseNueva );
  		}
	}
}
