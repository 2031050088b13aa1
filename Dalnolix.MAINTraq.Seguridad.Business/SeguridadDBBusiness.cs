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
	public class SeguridadDBBusiness
	{
		/// <summary>
		/// Static, so every instance opens and closes the same shared SeguridadDB.
		/// </summary>
		protected static SeguridadDB mSeguridadDB = new SeguridadDB();
		
		public SeguridadDBBusiness () {
		}

		/// <summary>
		/// This method is the methods that talks to the Data Access Layer.
		/// </summary>
		public bool SelectDataBase(string entity) 
		{
			// The second argument to Open is always false here. A failure comes back as false, not
			// as an exception.
			return mSeguridadDB.Open(entity, false);
		}
		
		public bool CloseDataBase() 
		{
			// Close is static on SeguridadDB and does not go through mSeguridadDB.
			return SeguridadDB.Close();
		}

	}
}
