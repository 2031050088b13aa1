/*
 * Applies name rules to manufacturers before passing them to a shared data-access object, and
 * turns its false results into exceptions. Insert checks a bare name, Update checks a whole
 * entity, and reads pass straight through with no checks. The data object is static, so every
 * instance of this class works through the same one.
 */
using System;
using System.Collections;

namespace Dalnolix.MAINTraq.Rodamientos.Business
{
	public class FabricanteBusiness
	{
		/// <summary>
		/// Static, so it is created once and shared by all instances of the class.
		/// </summary>
		protected static FabricantesData mFabricanteData = new FabricantesData();

		public FabricanteBusiness()
		{
		}

		/// <summary>
		/// Runs every check instead of stopping at the first, so a 35-character name containing "@"
		/// gets both messages in one exception, each ending in a line break. An empty name fails
		/// only the empty check, and a null name throws at the first Length access.
		/// </summary>
		private void Validate(Fabricante entity)
		{
			bool flagHasErrors = false;
			string errorMessage= "";
			if(entity.Nombre.Length > 34) 
			{
				flagHasErrors = true;
				errorMessage+= "El tamaño del Nombre del Fabricante no debe ser mayor a 34 caracteres.\r\n";
			}
			if(entity.Nombre.Length == 0) 
			{
				flagHasErrors = true;
				errorMessage+= "No se puede tener un Fabricante sin Nombre.\r\n";
			}
			if(entity.Nombre.IndexOf("@") != -1) 
			{
				flagHasErrors = true;
				errorMessage+= "No se puede utilizar el @ en el Nombre del Fabricante.\r\n";
			}
			if (flagHasErrors)
			{
				throw new Exception(errorMessage);
			}
		}

		/// <summary>
		/// Same three checks as Validate, applied to a name alone because Insert has no entity yet.
		/// </summary>
		private void ValidateNew(string Nombre)
		{
			bool flagHasErrors = false;
			string errorMessage= "";
			if(Nombre.Length > 34) 
			{
				flagHasErrors = true;
				errorMessage+= "El tamaño del Nombre del Fabricante no debe ser mayor a 34 caracteres.\r\n";
			}
			if(Nombre.Length == 0) 
			{
				flagHasErrors = true;
				errorMessage+= "No se puede tener un Fabricante sin Nombre.\r\n";
			}
			if(Nombre.IndexOf("@") != -1) 
			{
				flagHasErrors = true;
				errorMessage+= "No se puede utilizar el @ en el Nombre del Fabricante.\r\n";
			}
			if (flagHasErrors)
			{
				throw new Exception(errorMessage);
			}
		}



		/// <summary>
		/// A false result from the data layer becomes an exception whose message says the
		/// manufacturer was not found.
		/// </summary>
		public void Delete(int Fabricante)
		{
			if(!mFabricanteData.Delete(Fabricante))
			{
				throw new Exception("No se encontró el Fabricante que desea borrar en la Base de Datos.");
			}
		}

		public IList GetFabricantes()
		{
			return(mFabricanteData.GetFabricantes());
		}

		public string GetNombre(int Fabricante)
		{
			return(mFabricanteData.GetNombre(Fabricante));
		}

		public Fabricante Insert(string Nombre)
		{
			ValidateNew(Nombre);
			return (mFabricanteData.Insert(Nombre));
		}

		public void Update(Fabricante Entity)
		{
			Validate(Entity);
			if (!mFabricanteData.Update(Entity))
			{
				throw new Exception("No se pudo actualizar este Fabricante, puede ser\r\nque ya exista uno con la misma configuración.");
			}
		}
	}
}
