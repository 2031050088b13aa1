/*
 * Keeps an ordered list of VckMaquina objects on top of CollectionBase. The typed members read and
 * write InnerList directly, so the On* hooks run only for calls that go through List: Remove here,
 * or callers that treat the collection as a non-generic IList. Those hooks accept only objects
 * whose runtime type is exactly VckMaquina.
 */
using System;

using Dalnolix.VibraCHECK.Entity;

namespace Dalnolix.VibraCHECK.Entity {

    public class VckMaquinaColeccion : System.Collections.CollectionBase
    {
        /// <summary>
        /// Index must lie from 0 to Count - 1 or the underlying ArrayList throws
        /// ArgumentOutOfRangeException; the setter skips OnSet.
        /// </summary>
        public VckMaquina this[int Index]
        {
            get
            {
                return (VckMaquina)InnerList[Index];
            }
            set
            {
                InnerList[Index] = (Object)value;
            }
        }

        /// <summary>
        /// Returns the zero-based position of the new item, so on an empty collection the first Add
        /// returns 0; duplicates are kept.
        /// </summary>
        public int Add(VckMaquina Value)
        {
            return InnerList.Add((Object)Value);
        }

        public int IndexOf(VckMaquina Value)
        {
            return InnerList.IndexOf((Object)Value);
        }

        public void Insert(int Index, VckMaquina Value)
        {
            InnerList.Insert(Index, (Object)Value);
        }

        public void Remove(VckMaquina Value)
        {
            // Goes through List, so OnValidate and OnRemove run first, and an item not in the list
            // raises ArgumentException.
            base.List.Remove(Value);
        }

        public bool Contains(VckMaquina Value)
        {
            return InnerList.Contains((Object)Value);
        }

        protected override void OnInsert(int Index, Object Value)
        {
            // An exact type match, so an instance of a subclass of VckMaquina is rejected.
            if (!Value.GetType().Equals(typeof(VckMaquina)))
            {
                throw new ArgumentException("Value must be of type VckMaquina.", "Value");
            }
        }

        protected override void OnRemove(int Index, Object Value)
        {
            if (!Value.GetType().Equals(typeof(VckMaquina)))
            {
                throw new ArgumentException("Value must be of type VckMaquina.", "Value");
            }
        }

        protected override void OnSet(int Index, Object oldValue, Object newValue)
        {
            if (!newValue.GetType().Equals(typeof(VckMaquina)))
            {
                throw new ArgumentException("newValue must be of type VckMaquina.", "newValue");
            }
        }

        protected override void OnValidate(Object Value)
        {
            if (!Value.GetType().Equals(typeof(VckMaquina)))
            {
                throw new ArgumentException("Value must be of type VckMaquina.", "Value");
            }
        }
    }
}
