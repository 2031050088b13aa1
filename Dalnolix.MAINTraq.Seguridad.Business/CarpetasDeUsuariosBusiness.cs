using System;
using System.Diagnostics;
using Dalnolix.MAINTraq.Seguridad.Data;
using Dalnolix.MAINTraq.Seguridad.Entity;

namespace Dalnolix.MAINTraq.Seguridad.Business
{
	/// <summary>
	/// Equivalent to a Business Object
	/// </summary>
	[DebuggerStepThrough]
	public class CarpetasDeUsuariosBusiness
	{
		/// <summary>
		/// Static, so one data object serves every instance.
		/// </summary>
		protected static CarpetasDeUsuariosData mCarpetasDeUsuariosData = new CarpetasDeUsuariosData();
		
		public CarpetasDeUsuariosBusiness () {
		}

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
		public void DeleteCarpeta(int Carpeta, int Usuario) 
		{
			// Carpeta is passed by ref, but any change the data layer makes stays in this local
			// copy and never reaches the caller.
			if (!mCarpetasDeUsuariosData.DeleteCarpeta(ref Carpeta, Usuario)) 
			{
				throw (new Exception("ErrorBorrarCarpeta"));
			}
		}
		
		public void InsertCarpeta(int Carpeta, int Usuario) 
		{
			// A false return from the insert becomes an exception carrying only a message key.
			if (!mCarpetasDeUsuariosData.InsertCarpeta(ref Carpeta, Usuario)) 
			{
				throw (new Exception("ErrorAgregarCarpeta"));
			}

        }
	}
}
