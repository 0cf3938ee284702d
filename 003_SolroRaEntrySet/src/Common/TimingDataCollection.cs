/*
 * Holds TimingData entries in list order over CollectionBase, with typed indexing, add, insert,
 * remove and copy to an array, plus a lookup by timed object that finds a matching entry or
 * creates one.
 */
using System;
using System.Collections;
using System.Security.Permissions;

namespace SolroRa.EntrySet.Common
{
  [System.Security.SecuritySafeCritical]
  public class TimingDataCollection : CollectionBase
  {
    new public TimingData this[int i]
    {
      get {return (TimingData) List[i];}
      set {List[i] = value;}
    }

    new public TimingData this[object o]
    {
      get
      {
        lock (this)
        {
          // Scan for the specified object in our list...

          foreach (TimingData itd in List)
          {
            // A match is either the same reference or Equals on the stored object, and the first
            // match in list order is returned.
            if (itd.TimedObject == o || itd.TimedObject.Equals (o))
            {
                return itd;
            }
          }

          // We need to create a new TimingData class for the specified key.

          var td = new TimingData (o);
          Add (td);
          return td;
        }
      }
    }

    public int Add (TimingData s)
    {
      return List.Add (s);
    }

    public void Insert (int i, TimingData s)
    {
      List.Insert (i, s);
    }

    public void Remove (TimingData s)
    {
      List.Remove (s);
    }

    public TimingData [] ToArray ()
    {
      var result = new TimingData [ Count ];

      for (int i = 0; i < List.Count; i++)
        result [ i ] = (TimingData) List [ i ];

      return result;
    }
  }
}
