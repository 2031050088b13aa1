/*
 * Exposes bearing operations as static methods. Each one forwards to a single shared
 * RodamientoBusiness instance and covers lookup by id or by manufacturer and bearing names,
 * listing, searching, insert, update and delete.
 */
using System.Collections;

using Dalnolix.MAINTraq.Rodamientos;
using Dalnolix.MAINTraq.Rodamientos.Business;

namespace Dalnolix.MAINTraq.Rodamientos.Service
{
	public class RodamientoService
	{
		protected static RodamientoBusiness mRodamientoBusiness = new RodamientoBusiness();

		public RodamientoService()
		{
		}

		#region Funciones
		public static void Delete(int Rodamiento)
		{
			mRodamientoBusiness.Delete(Rodamiento);
		}
		public static Rodamiento GetRodamiento(int Rodamiento)
		{
			return mRodamientoBusiness.GetRodamiento(Rodamiento);
		}
		public static Rodamiento GetRodamiento(string NombreFabricante, string NombreRodamiento)
		{
			return mRodamientoBusiness.GetRodamiento(NombreFabricante, NombreRodamiento);
		}
		public static IList GetRodamientosDeFabricante(int Fabricante)
		{
			return mRodamientoBusiness.GetRodamientosDeFabricante(Fabricante);
		}
		public static IList BuscarRodamientos(string NombreFabricante, string NombreRodamiento)
		{
			return mRodamientoBusiness.BuscarRodamientos(NombreFabricante, NombreRodamiento);
		}
		/// <summary>
		/// Entity is passed by reference, so the caller's variable reflects any object the business
		/// layer assigns to it.
		/// </summary>
		public static void Insert(ref Rodamiento Entity)
		{
			mRodamientoBusiness.Insert(ref Entity);
		}
		public static void Update(Rodamiento Entity)
		{
			mRodamientoBusiness.Update(Entity);
		}
		#endregion
	}
}
