/*
 * Static wrappers over one shared ModulosDeUsuariosBusiness instance for a user's module records.
 * They cover listing, inserting, updating or deleting one ModuloDeUsuario, and deleting all of a
 * user's modules. Arguments are forwarded unchanged, so any rules on duplicates or missing records
 * belong to the business layer.
 */
using System.Collections;
using System.Xml.Serialization;
using Dalnolix.MAINTraq.Seguridad.Entity;
using Dalnolix.MAINTraq.Seguridad.Business;

namespace Dalnolix.MAINTraq.Seguridad.Service
{
	/// <summary>
	/// Summary description for ModulosDeUsuariosService
	/// </summary>
	[System.Diagnostics.DebuggerStepThrough]
	public class ModulosDeUsuariosService
	{
		private static ModulosDeUsuariosBusiness mModulosDeUsuarioBusiness = new ModulosDeUsuariosBusiness();
		public ModulosDeUsuariosService()
		{
		}
		public static void DeleteModulodeUsuario( int Usuario, ModuloDeUsuario Modulo )
		{
			mModulosDeUsuarioBusiness.DeleteModulodeUsuario( Usuario, Modulo );
		}
		public static IList GetModulosDeUsuario( int Usuario )
		{
			return mModulosDeUsuarioBusiness.GetModulosDeUsuario( Usuario );
		}
		public static void InsertModuloDeUsuario( int Usuario, ModuloDeUsuario Modulo )
		{
			mModulosDeUsuarioBusiness.InsertModuloDeUsuario( Usuario, Modulo );
		}
		public static void UpdateModulodeUsuario( int Usuario, ModuloDeUsuario Modulo )
		{
			mModulosDeUsuarioBusiness.UpdateModulodeUsuario( Usuario, Modulo );
		}
		public static void DeleteModulosDeUsuario( int Usuario )
		{
			// Removes all of the user's module records in one business call instead of one
			// ModuloDeUsuario at a time.
			mModulosDeUsuarioBusiness.DeleteModulosdeUsuario( Usuario );
		}
	}
}
