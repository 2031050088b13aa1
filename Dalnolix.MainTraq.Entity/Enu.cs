/*
 * Enu groups, as nested public enums, the fixed value sets that the entity classes in this
 * namespace use, from point direction and sensor to machine criticality, diagnostic state and
 * priority.
 */
namespace Dalnolix.MainTraq.Entity
{
    /// <summary>
    /// Members number from 0 in declaration order with no explicit values, so any unassigned field
    /// of these types reads its first member, such as Estado.Normal or Prioridad.Alta. Reordering
    /// changes those defaults and every numeric value.
    /// </summary>
    public class Enu
    {
        public enum Direccion { Vertical, Horizontal, Axial, NoDefinido }
        public enum Apoyo { Rodamiento, Cojinete, NoDefinido }
        public enum Lubricacion { Aceite, Grasa, NoDefinido }
        public enum Ubicacion { Motor, Transmision, EquipoConducido, NoDefinido }
        public enum TipoDePunto { Vibracion, Corriente, Temperatura }
        public enum Variable { Aceleracion, Velocidad, Desplazamiento, Envolvente, Fuerza, Corriente, Tension, Presion }
        public enum Estado { Normal, Alarma, Peligro, NoDefinido }
        public enum Sensor { Aceleracion, Proximidad, Corriente, Temperatura }

        public enum TipoDeAnalisis { Espectro, FormaDeOnda }


        public enum Criticidad { Alta, Media, Baja, NoDefinido }
        public enum Fundacion { Rigida, Flexible, NoDefinido }
        public enum GrupoIso { Grupo1, Grupo2, Grupo3, Grupo4, NoDefinido }
        public enum DiagnosticoDeMaquina { SinDiagnosticar, Normal, Observada, Parada }
        public enum Prioridad { Alta, Media, Baja, SinPrioridad }
    }
}
