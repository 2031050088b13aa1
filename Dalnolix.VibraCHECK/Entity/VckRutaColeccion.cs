/*
 * Keeps an ordered list of VckRuta objects with the same split as the machine collection. Add,
 * Insert, IndexOf, Contains and the indexer use InnerList and skip every hook. Remove, and
 * non-generic IList calls, pass through List, where the overrides demand the exact runtime type
 * VckRuta.
 */
using System;

using Dalnolix.VibraCHECK.Entity;

namespace Dalnolix.VibraCHECK.Entity {
    public class VckRutaColeccion : System.Collections.CollectionBase
    {
        /// <summary>
        /// Out-of-range indexes throw from the underlying ArrayList; assigning here does not call
        /// OnSet.
        /// </summary>
        public VckRuta this[int Index]
        {
            get
            {
                return (VckRuta)InnerList[Index];
            }
            set
            {
                InnerList[Index] = (Object)value;
            }
        }

        public int Add(VckRuta Value)
        {
            return InnerList.Add((Object)Value);
        }

        public int IndexOf(VckRuta Value)
        {
            return InnerList.IndexOf((Object)Value);
        }

        /// <summary>
        /// Index may equal Count to append; later items shift up by one.
        /// </summary>
        public void Insert(int Index, VckRuta Value)
        {
            InnerList.Insert(Index, (Object)Value);
        }

        public void Remove(VckRuta Value)
        {
            // Runs OnValidate, then looks the item up and throws ArgumentException if it is
            // absent, then runs OnRemove before removing it.
            base.List.Remove(Value);
        }

        public bool Contains(VckRuta Value)
        {
            return InnerList.Contains((Object)Value);
        }

        protected override void OnInsert(int Index, Object Value)
        {
            if (!Value.GetType().Equals(typeof(VckRuta)))
            {
                throw new ArgumentException("Value must be of type VckRuta.", "Value");
            }
        }

        protected override void OnRemove(int Index, Object Value)
        {
            if (!Value.GetType().Equals(typeof(VckRuta)))
            {
                throw new ArgumentException("Value must be of type VckRuta.", "Value");
            }
        }

        protected override void OnSet(int Index, Object oldValue, Object newValue)
        {
            // Checks the incoming value only; oldValue is not inspected.
            if (!newValue.GetType().Equals(typeof(VckRuta)))
            {
                throw new ArgumentException("newValue must be of type VckRuta.", "newValue");
            }
        }

        protected override void OnValidate(Object Value)
        {
            if (!Value.GetType().Equals(typeof(VckRuta)))
            {
                throw new ArgumentException("Value must be of type VckRuta.", "Value");
            }
        }
    }
}
