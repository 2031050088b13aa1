/*
 * Passes requests about a user's modules to one static data object shared by every instance. When
 * delete, insert or update return false, it throws an exception whose message is a short key.
 * Deleting all of a user's modules and listing them pass straight through with no check.
 */
using System;
using System.Collections;
using Dalnolix.MAINTraq.Seguridad.Data;
using Dalnolix.MAINTraq.Seguridad.Entity;

namespace Dalnolix.MAINTraq.Seguridad.Business
{
	/// <summary>
	/// Equivalent to a Business Object
	/// </summary>
	public class ModulosDeUsuariosBusiness
	{
        protected static ModulosDeUsuarioData mModulosDeUsuariosData = new ModulosDeUsuarioData();

		public ModulosDeUsuariosBusiness () 
		{
		}

		/// <summary>
		/// This empty hook takes a CarpetasDeUsuario, and none of the module methods here call it
		/// or ValidateNew.
		/// </summary>
		public virtual void Validate(CarpetasDeUsuario entity) 
		{
		}
		
		public virtual void ValidateNew(CarpetasDeUsuario entity) 
		{
			this.Validate(entity);
		}

		/// <summary>
		/// This method is the methods that talks to the Data Access Layer.
		/// </summary>
		//ModulosDeUsuarios
		public void DeleteModulodeUsuario(int Usuario, ModuloDeUsuario Modulo) 
		{
			if (!mModulosDeUsuariosData.DeleteModulodeUsuario(Usuario,Modulo)) 
			{
				throw (new Exception("ErrorBorrarModulo"));
			}
		}

        public void DeleteModulosdeUsuario(int usuario)
        {
            mModulosDeUsuariosData.DeleteModulosdeUsuario(usuario);
        }
		
		public IList GetModulosDeUsuario(int Usuario) 
		{
			return mModulosDeUsuariosData.GetModulosDeUsuario(Usuario);
		}
		
		public void InsertModuloDeUsuario(int Usuario, ModuloDeUsuario Modulo)
		{
            // Failure is signalled by a false return rather than by an exception from the data
            // layer.
            if (!mModulosDeUsuariosData.InsertModuloDeUsuario(Usuario, Modulo))
			{
				throw (new Exception("ErrorCrearModulo"));
			}
		}

		public void UpdateModulodeUsuario(int Usuario, ModuloDeUsuario Modulo) 
		{
			if (!mModulosDeUsuariosData.UpdateModulodeUsuario(Usuario, Modulo)) 
			{	
				throw (new Exception("ErrorActualizarModulo"));
			}	
		}
		
	}
}
