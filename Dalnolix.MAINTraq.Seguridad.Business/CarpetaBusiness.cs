using System;
using System.Collections;
using System.Diagnostics;
using Dalnolix.MAINTraq.Seguridad.Data;
using Dalnolix.MAINTraq.Seguridad.Entity;

namespace Dalnolix.MAINTraq.Seguridad.Business
{
	/// <summary>
	/// Equivalent to a Business Object
	/// </summary>
	[DebuggerStepThrough]
	public class CarpetaBusiness
	{
		/// <summary>
		/// Static, so every instance shares this CarpetasData.
		/// </summary>
		protected static CarpetasData mCarpetaData = new CarpetasData();
		
		public CarpetaBusiness () {
		}

		public virtual void Validate(Carpeta entity) 
		{
		}
		
		public virtual void ValidateNew(Carpeta entity) 
		{
			this.Validate(entity);
		}

		/// <summary>
		/// This method is the methods that talks to the Data Access Layer.
		/// </summary>
		//Carpeta
		public void DeleteCarpeta(int Carpeta)
		{
			// None of the deletes checks a result, so deleting a folder that does not exist raises
			// no error here.
			mCarpetaData.DeleteCarpeta(Carpeta);
		}
		
		public void DeleteCarpeta(int Codigo, string DataBase)
		{
			// The data layer takes the database first and the code second, the reverse of this
			// method's parameters.
			mCarpetaData.DeleteCarpeta(DataBase,Codigo);
		}
		
		
		//borrar todas las carpetas de una dataBase
		public void DeleteCarpetas(string DataBase) 
		{
			mCarpetaData.DeleteCarpetas(DataBase);
		}
		
		public Carpeta GetCarpeta(int Carpeta) 
		{
			return mCarpetaData.GetCarpeta(Carpeta);
		}
		//carpetas de la base de datos en cuestión
		public IList GetCarpetasDeDataBase(string DataBase) 
		{
			return mCarpetaData.GetCarpetasDeDataBase(DataBase);
		}
		//carpetas a las que tiene acceso el usuario
		public IList GetCarpetasDeUsuario(int Usuario) 
		{
			return mCarpetaData.GetCarpetasDeUsuario(Usuario);
		}
		//carpetas a las que tiene acceso el usuario en esta base de datos
		public IList GetCarpetasDeUsuario(int Usuario, string DataBase) 
		{
			return mCarpetaData.GetCarpetasDeUsuario(Usuario,DataBase);
		}		
		
		//bases de datos a las que tiene acceso el usuario
		public IList GetDataBasesDeUsuario(int Usuario) 
		{
			return mCarpetaData.GetDataBasesDeUsuario(Usuario);
		}
		
		public object UpdateCarpeta(string DataBaseAnterior, string DataBaseNueva) 
		{
			// Passes on the data layer's result untouched. Nothing is checked here.
			return mCarpetaData.UpdateCarpeta(DataBaseAnterior, DataBaseNueva);
		}
		public IList GetDataBases() 
		{
			return mCarpetaData.GetDataBases();
		}
		/// <summary>
		/// Passed by ref so values the data layer sets on Entity reach the caller. Failures are not
		/// reported.
		/// </summary>
		public void InsertCarpeta(ref Carpeta Entity)
		{
			mCarpetaData.InsertCarpeta(ref Entity);
		}
	}
}
