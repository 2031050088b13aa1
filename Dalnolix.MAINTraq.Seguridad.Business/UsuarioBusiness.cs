/*
 * Checks users and passes user operations to one static data object shared by every instance.
 * Insert and update run Validate first, so the data layer only receives entities that pass the
 * length checks. False results from the data layer become exceptions. The delete failure message
 * says the user was not found, while insert and update throw short message keys.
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
	public class UsuarioBusiness
	{
        protected static UsuariosData mUsuariosData = new UsuariosData();

		public UsuarioBusiness () 
		{
		}

		/// <summary>
		/// Every broken rule is added to one message instead of stopping at the first. For example,
		/// a 60-character NombreCompleto plus an empty Nombre gives two lines in a single
		/// exception. A null NombreCompleto, Nombre or Password fails on Length before any message
		/// is built. Password has only a maximum length, so an empty one passes.
		/// </summary>
		private void Validate (Usuario entity) 
		{
            bool hayError = false;
            string errores = "";

            if (entity.NombreCompleto.Length > 50)
            {
                hayError = true;
                errores += "El tamaño del Nombre Completo del Usuario no debe ser mayor a 50 caracteres.\r\n";
            }
            if (entity.NombreCompleto.Length == 0)
            {
                hayError = true;
                errores += "No se puede tener un Usuario sin Nombre Completo.\r\n";
            }
            if (entity.Nombre.Length > 20)
            {
                hayError = true;
                errores += "El tamaño del Nombre del Usuario no debe ser mayor a 20 caracteres.\r\n";
            }
            if (entity.Nombre.Length == 0)
            {
                hayError = true;
                errores += "No se puede tener un Usuario sin Nombre.\r\n";
            }
            if (entity.Password.Length > 10)
            {
                hayError = true;
                errores += "La Contraseña del Usuario no debe ser mayor a 10 caracteres.\r\n";
            }
            if (hayError)
			{
				//Throw exception
                throw (new Exception(errores));
            }
		}

		/// <summary>
		/// This method is the methods that talks to the Data Access Layer.
		/// </summary>
		public void DeleteUsuario (int Usuario) 
		{
			if (!mUsuariosData.DeleteUsuario(Usuario)) 
			{
                throw (new Exception("No se encontró el Usuario que desea borrar en la Base de Datos."));
            }
		}
		public Usuario GetUsuario(string Usuario) 
		{
			return mUsuariosData.GetUsuario(Usuario);
		}
		public bool HayUsuarios() 
		{
			return mUsuariosData.HayUsuarios();
		}
		public IList GetUsuarios() 
		{
            return mUsuariosData.GetUsuarios();
		}
        /// <summary>
        /// Because of ref, the data layer can replace the caller's Usuario reference.
        /// </summary>
        public void InsertUsuario(ref Usuario Entity)
		{
            //validate
            this.Validate(Entity);
            if (!mUsuariosData.InsertUsuario(ref Entity))
			{
                //throw exception
                throw (new Exception("ErrorUsuarioCrear"));
            }
		}
		public void UpdateUsuario(Usuario entity) 
		{
			this.Validate(entity);
			if (!mUsuariosData.UpdateUsuario(entity)) 
			{	
				//throw exception
				throw (new Exception("ErrorUsuarioActualizar"));
			}	
		}

        /// <summary>
        /// Unlike insert and update, this runs no validation and checks no result.
        /// </summary>
        public void CopiarDatosDeUsuario(int UsuarioFuente, int UsuarioDestino)
        {
            mUsuariosData.CopiarDatosDeUsuario(UsuarioFuente, UsuarioDestino);
            
        }
	}
}
