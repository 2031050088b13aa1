/*
 * Applies name rules to bearings before insert or update through a shared static data-access
 * object, and turns false results from that object into exceptions. Lookups by identifier, by
 * manufacturer and by a pair of names pass straight to the data layer unchanged.
 */
using System;
using System.Collections;

namespace Dalnolix.MAINTraq.Rodamientos.Business
{
	public class RodamientoBusiness
	{
		protected static RodamientosData mRodamientoData = new RodamientosData();

		public RodamientoBusiness()
		{
		}

		/// <summary>
		/// Gathers every failing rule into one message, so a 20-character name holding "@" yields
		/// two lines. The length limit here is 15 characters, not the 34 used for manufacturers.
		/// </summary>
		private void Validate(Rodamiento entity)
		{
			bool flagHasErrors = false;
			string errorMessage= "";
			if(entity.Nombre.Length > 15) 
			{
				flagHasErrors = true;
				errorMessage+= "El tamaño del Nombre del Rodamiento no debe ser mayor a 15 caracteres.\r\n";
			}
			if(entity.Nombre.Length == 0) 
			{
				flagHasErrors = true;
				errorMessage+= "No se puede tener un Rodamiento sin Nombre.\r\n";
			}
			if(entity.Nombre.IndexOf("@") != -1) 
			{
				flagHasErrors = true;
				errorMessage+= "No se puede utilizar el @ en el Nombre del Rodamiento.\r\n";
			}
			if (flagHasErrors)
			{
				throw new Exception(errorMessage);
			}
		}

		/// <summary>
		/// New bearings get exactly the same checks as edited ones.
		/// </summary>
		private void ValidateNew(Rodamiento entity)
		{
			Validate(entity);
		}

		public void Delete(int Rodamiento)
		{
			if(!mRodamientoData.Delete(Rodamiento))
			{
				throw new Exception("No se encontró el Rodamiento que desea borrar en la Base de Datos.");
			}
		}

		public Rodamiento GetRodamiento(int Rodamiento)
		{
			return(mRodamientoData.GetRodamiento(Rodamiento));
		}

		public Rodamiento GetRodamiento(string NombreFabricante, string NombreRodamiento)
		{
			return(mRodamientoData.GetRodamiento(NombreFabricante,NombreRodamiento));
		}

		public IList GetRodamientosDeFabricante(int Fabricante)
		{
			return(mRodamientoData.GetRodamientosDeFabricante(Fabricante));
		}

		/// <summary>
		/// Unlike the GetRodamiento overload taking the same two names, this returns a list.
		/// </summary>
		public IList BuscarRodamientos(string NombreFabricante, string NombreRodamiento)
		{
			return(mRodamientoData.BuscarRodamientos(NombreFabricante, NombreRodamiento));
		}


		/// <summary>
		/// Passed by reference because the data layer's Insert also takes it by reference, so any
		/// object it assigns there reaches the caller.
		/// </summary>
		public void Insert(ref Rodamiento Entity)
		{
			ValidateNew(Entity);
			if (!mRodamientoData.Insert(ref Entity))
			{
				throw new Exception("No se pudo crear este Rodamiento, puede ser\r\nque ya exista uno con la misma configuración.");
			}
		}

		public void Update(Rodamiento Entity)
		{
			Validate(Entity);
			if (!mRodamientoData.Update(Entity))
			{
				throw new Exception("No se pudo actualizar este Rodamiento, puede ser\r\nque ya exista uno con la misma configuración.");
			}
		}
	}
}
