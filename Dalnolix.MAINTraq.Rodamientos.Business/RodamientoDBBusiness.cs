using System;

namespace Dalnolix.MAINTraq.Rodamientos.Business
{
	public class RodamientoDBBusiness
	{
		/// <summary>
		/// Static, so every RodamientoDBBusiness instance shares one database object and one open
		/// connection state.
		/// </summary>
		protected static RodamientosDB mRodamientoDB = new RodamientosDB();

		public RodamientoDBBusiness()
		{
		}

		// Abre la Base de Datos
		public bool SelectDataBase(string entity)
		{
			return mRodamientoDB.Open(entity, false);
		}

		// Cierra la Base de Datos
		public bool CloseDataBase()
		{
			// Close is called on the RodamientosDB type, not on the shared instance.
			return RodamientosDB.Close();
		}

		// Entrega el Database Version de la Base de Datos actual
		public int GetDataBaseVersion()
		{
			return mRodamientoDB.GetDataBaseVersion();
		}
	}
}
