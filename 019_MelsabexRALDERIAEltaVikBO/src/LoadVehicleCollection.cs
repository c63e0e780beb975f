/*
 * Gives a typed list of LoadVehicle items on top of CollectionBase. Every member forwards to the
 * inner untyped List, so these typed signatures only accept LoadVehicle, and the indexer casts
 * each item back on read. Add returns the index the new item was stored at, and Remove, Contains
 * and IndexOf rely on the list's own equality checks.
 */
using System.Collections;
using System;
using Melsabex.RALDERIA.EltaVik.BusinessEntity;
using Melsabex.RALDERIA.EltaVik.DA;
using System.Collections.Generic;

namespace Melsabex.RALDERIA.EltaVik.BO
{
    public class LoadVehicleCollection : System.Collections.CollectionBase
    {
        public LoadVehicleCollection()
        {
        }
        public LoadVehicleCollection(int capacity) : base(capacity)
        {
        }
        public int Add(LoadVehicle item)
        {
            return List.Add(item);
        }
        public void Insert(int index, LoadVehicle item)
        {
            List.Insert(index, item);
        }
        public virtual void Remove(LoadVehicle item)
        {
            List.Remove(item);
        }
        public bool Contains(LoadVehicle item)
        {
            return List.Contains(item);
        }
        public int IndexOf(LoadVehicle item)
        {
            return List.IndexOf(item);
        }
        public void CopyTo(LoadVehicle[] array, int index)
        {
            List.CopyTo(array, index);
        }
        public LoadVehicle this[int index]
        {
            get
            {
                // The cast assumes every stored item is a LoadVehicle.
                return (LoadVehicle)List[index];
            }
            set
            {
                List[index] = value;
            }
        }
    }
}
