using System;
namespace Dalnolix.MainTraq.Entity
{
	/// <summary>
	/// Marks the type for runtime serialization, so every field below is written out, and whatever
	/// object Mascara holds must be serializable as well.
	/// </summary>
	[Serializable()]
	public class Analisis : ICloneable
	{
		/// <summary>
		/// Leaves all fields at their defaults: numbers 0, each enum at its zero value, Mascara
		/// null and Referencia DateTime.MinValue.
		/// </summary>
		public Analisis()
		{
		}

		private int _Punto;
		public int Punto {
			get { return this._Punto; }
			set { this._Punto = value; }
		}

		private Enu.Variable _Variable;
		public Enu.Variable Variable {
			get { return this._Variable; }
			set { this._Variable = value; }
		}

		private Enu.TipoDeAnalisis _Tipo;
		public Enu.TipoDeAnalisis Tipo {
			get { return this._Tipo; }
			set { this._Tipo = value; }
		}

		private Enu.Estado _Estado;
		public Enu.Estado Estado {
			get { return this._Estado; }
			set { this._Estado = value; }
		}

		/// <summary>
		/// Setters store values without checks, so nothing here keeps FrecuenciaMinima at or below
		/// FrecuenciaMaxima or rejects negatives.
		/// </summary>
		private short _FrecuenciaMinima;
		public short FrecuenciaMinima {
			get { return this._FrecuenciaMinima; }
			set { this._FrecuenciaMinima = value; }
		}

		private short _FrecuenciaMaxima;
		public short FrecuenciaMaxima {
			get { return this._FrecuenciaMaxima; }
			set { this._FrecuenciaMaxima = value; }
		}

		private int _Promedios;
		public int Promedios {
			get { return this._Promedios; }
			set { this._Promedios = value; }
		}

		private int _FrecuenciaMuestreo;
		public int FrecuenciaMuestreo {
			get { return this._FrecuenciaMuestreo; }
			set { this._FrecuenciaMuestreo = value; }
		}

		private int _Cantidad;
		public int Cantidad {
			get { return this._Cantidad; }
			set { this._Cantidad = value; }
		}

		private int _Bandas;
		public int Bandas {
			get { return this._Bandas; }
			set { this._Bandas = value; }
		}

		/// <summary>
		/// Typed as object, so callers must cast it back to whatever they stored.
		/// </summary>
		private object _Mascara;
		public object Mascara {
			get { return this._Mascara; }
			set { this._Mascara = value; }
		}

		private DateTime _Referencia;
		public DateTime Referencia {
			get { return this._Referencia; }
			set { this._Referencia = value; }
		}

		private short _CambioAlarma;
		public short CambioAlarma {
			get { return this._CambioAlarma; }
			set { this._CambioAlarma = value; }
		}

		private short _CambioPeligro;
		public short CambioPeligro {
			get { return this._CambioPeligro; }
			set { this._CambioPeligro = value; }
		}

        #region ICloneable Members

        /// <summary>
        /// MemberwiseClone makes a shallow copy: numbers, enums and Referencia are copied, but the
        /// clone and the original share the same Mascara instance, so changing that object through
        /// one shows through the other.
        /// </summary>
        public object Clone()
        {
            return this.MemberwiseClone();
        }

        #endregion
    }
}
