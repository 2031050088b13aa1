/*
 * Provides two typed lists built on CollectionBase, one for VckPunto items and one for VckAnalisis
 * items, and both follow the same pattern. Typed members cast to and from the base class's
 * InnerList storage. The On... overrides reject any object whose runtime type is not exactly the
 * element type. Only calls that go through the base List view reach those overrides; writes made
 * straight to InnerList do not.
 */
using System;
using System.Collections.Generic;
using System.Xml.Serialization;

namespace Dalnolix.VibraCHECK.Entity
{
    /// <summary>
    /// Stores VckPunto items in InnerList. The indexer setter, Add and Insert write to InnerList
    /// directly, so no On... hook runs for them. Remove goes through List, so OnValidate and
    /// OnRemove run first.
    /// </summary>
    public class VckPuntoColeccion : System.Collections.CollectionBase
    {
        public VckPunto this[int Index]
        {
            get
            {
                // An out-of-range index throws ArgumentOutOfRangeException, and a stored object of
                // another type makes the cast throw InvalidCastException.
                return (VckPunto)(InnerList[Index]);
            }
            set
            {
                InnerList[Index] = value;
            }
        }

        /// <summary>
        /// Returns the zero-based position of the new item, for example 0 for the first Add to an
        /// empty collection.
        /// </summary>
        public int Add(VckPunto Value)
        {

            return (InnerList.Add(Value));
        }

        public int IndexOf(VckPunto Value)
        {

            return (InnerList.IndexOf(Value));
        }

        public void Insert(int Index, VckPunto Value)
        {

            InnerList.Insert(Index, Value);
        }

        public void Remove(VckPunto Value)
        {

            // Going through List runs OnValidate and then OnRemove before removal. A null Value
            // fails at Value.GetType() with NullReferenceException, and a value that is not
            // present throws ArgumentException.
            List.Remove(Value);
        }

        public bool Contains(VckPunto Value)
        {

            // If value is not of type VckPunto, this will return false.
            return (InnerList.Contains(Value));
        }

        protected override void OnInsert(int Index, object Value)
        {

            // Validate parameter Value
            if (Value.GetType() != typeof(VckPunto))
            {
                throw new ArgumentException("Value must be of type VckPunto.", "Value");
            }
        }

        protected override void OnRemove(int Index, object Value)
        {
            // Validate parameter Value
            if (Value.GetType() != typeof(VckPunto))
            {
                throw new ArgumentException("Value must be of type VckPunto.", "Value");
            }
        }

        protected override void OnSet(int Index, object oldValue, object newValue)
        {
            // Validate parameter newValue
            if (newValue.GetType() != typeof(VckPunto))
            {
                throw new ArgumentException("newValue must be of type VckPunto.", "newValue");
            }
        }

        protected override void OnValidate(object Value)
        {

            // Lista de Puntos
            if (Value.GetType() != typeof(VckPunto))
            {
                throw new ArgumentException("Value must be of type VckPunto.", "Value");
            }
        }
    }

    /// <summary>
    /// Holds VckAnalisis items with the same storage and hook behavior as VckPuntoColeccion.
    /// </summary>
    public class VckAnalisisColeccion : System.Collections.CollectionBase
    {
        public VckAnalisis this[int Index]
        {
            get
            {
                return (VckAnalisis)(InnerList[Index]);
            }
            set
            {
                InnerList[Index] = value;
            }
        }

        public int Add(VckAnalisis Value)
        {

            return (InnerList.Add(Value));
        }

        public int IndexOf(VckAnalisis Value)
        {

            return (InnerList.IndexOf(Value));
        }

        public void Insert(int Index, VckAnalisis Value)
        {

            InnerList.Insert(Index, Value);
        }

        public void Remove(VckAnalisis Value)
        {

            // The type checks and the not-found ArgumentException apply here as in
            // VckPuntoColeccion.Remove.
            List.Remove(Value);
        }

        public bool Contains(VckAnalisis Value)
        {

            // If value is not of type VckAnalisis, this will return false.
            return (InnerList.Contains(Value));
        }

        protected override void OnInsert(int Index, object Value)
        {

            // Validate parameter Value
            if (Value.GetType() != typeof(VckAnalisis))
            {
                throw new ArgumentException("Value must be of type VckAnalisis.", "Value");
            }
        }

        protected override void OnRemove(int Index, object Value)
        {
            // Validate parameter Value
            if (Value.GetType() != typeof(VckAnalisis))
            {
                throw new ArgumentException("Value must be of type VckAnalisis.", "Value");
            }
        }

        protected override void OnSet(int Index, object oldValue, object newValue)
        {
            // Validate parameter newValue
            if (newValue.GetType() != typeof(VckAnalisis))
            {
                throw new ArgumentException("newValue must be of type VckAnalisis.", "newValue");
            }
        }

        protected override void OnValidate(object Value)
        {

            // An exact type match is required here too, so subclasses of VckAnalisis throw, and a
            // null Value fails on GetType().
            if (Value.GetType() != typeof(VckAnalisis))
            {
                throw new ArgumentException("Value must be of type VckAnalisis.", "Value");
            }
        }
    }
}
