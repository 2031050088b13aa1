/*
 * Exposes manufacturer operations as static methods. Each one forwards to a single shared
 * FabricanteBusiness instance, so callers never need an instance of this class.
 */
using System.Collections;

using Dalnolix.MAINTraq.Rodamientos;
using Dalnolix.MAINTraq.Rodamientos.Business;

namespace Dalnolix.MAINTraq.Rodamientos.Service
{
	public class FabricanteService
	{
		/// <summary>
		/// Created once, when the class is first used, and shared by every caller.
		/// </summary>
		protected static FabricanteBusiness mFabricanteBusiness = new FabricanteBusiness();

		public FabricanteService()
		{
		}

		#region Funciones
		public static void Delete(int Fabricante)
		{
			mFabricanteBusiness.Delete(Fabricante);
		}
		public static IList GetFabricantes()
		{
			return mFabricanteBusiness.GetFabricantes();
		}
		public static string GetNombre(int Fabricante)
		{
			return mFabricanteBusiness.GetNombre(Fabricante);
		}
		public static Fabricante Insert(string Nombre)
		{
			return mFabricanteBusiness.Insert(Nombre);
		}
		public static void Update(Fabricante Entity)
		{
			mFabricanteBusiness.Update(Entity);
		}
		#endregion
	}
}
