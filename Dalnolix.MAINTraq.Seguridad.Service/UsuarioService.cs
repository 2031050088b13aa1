/*
 * Static wrappers over one shared UsuarioBusiness instance for user records. They look up a user
 * by a string key, list users, report whether any exist, and insert, update or delete a user by
 * integer id. They also copy data from one user to another. Every call forwards its arguments
 * unchanged.
 */
using System.Collections;
using System.Xml.Serialization;
using Dalnolix.MAINTraq.Seguridad.Entity;
using Dalnolix.MAINTraq.Seguridad.Business;

namespace Dalnolix.MAINTraq.Seguridad.Service
{
	/// <summary>
	/// Summary description for UsuarioService
	/// </summary>
	public class UsuarioService
	{
		private static UsuarioBusiness mUsuarioBusiness = new UsuarioBusiness();
		public UsuarioService()
		{
		}
		public static void DeleteUsuario( int Usuario )
		{
			mUsuarioBusiness.DeleteUsuario( Usuario );
		}
		public static Usuario GetUsuario( string Usuario )
		{
			return mUsuarioBusiness.GetUsuario( Usuario );
		}
		public static bool HayUsuarios()
		{
			return mUsuarioBusiness.HayUsuarios();
		}
		public static IList GetUsuarios()
		{
			return mUsuarioBusiness.GetUsuarios();
		}
		/// <summary>
		/// Passed by reference, so any object the business layer assigns reaches the caller's
		/// variable.
		/// </summary>
		public static void InsertUsuario( ref Usuario entity )
		{
			mUsuarioBusiness.InsertUsuario( ref entity );
		}
		public static void UpdateUsuario( Usuario entity )
		{
			mUsuarioBusiness.UpdateUsuario( entity );
		}
		/// <summary>
		/// The arguments go on as source then destination, in that order.
		/// </summary>
		public static void CopiarDatosDeUsuario( int UsuarioFuente, int UsuarioDestino )
		{
			mUsuarioBusiness.CopiarDatosDeUsuario( UsuarioFuente, UsuarioDestino );
		}
	}
}
