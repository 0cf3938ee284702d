/*
 * Keeps one shared scheduler whose background thread runs timed entries: each pass copies the
 * entry collection, fires every active entry whose estimated tick has come, drops inactive
 * entries, then sleeps until the nearest next tick. Callers get an entry from Data by a key object
 * (a DelayData or a PropChangeInfo) and start it with InitTiming and a handler. OnDataChanged
 * wakes the sleeping thread so that it can work out its wait again.
 */
using System;
using System.Diagnostics;
using System.Reflection;
using System.Threading;
using SolroRa.EntrySet.Common;

namespace SolroRa.EntrySet.Lists
{
    public class TimingManager
    {
        /// <summary>
        /// Built on the first read of Instance; the constructor starts the worker thread, so each
        /// instance gets one thread.
        /// </summary>
        private static TimingManager s_instance = null;

        private readonly TimingDataCollection m_data;
        private readonly Sleeper m_sleeper;
        /// <summary>
        /// Goes into each DelayData with the delegate and rises by one per call.
        /// </summary>
        private int m_nextUid;

        private TimingManager()
        {
            m_data = new TimingDataCollection();
            m_sleeper = new Sleeper();
            m_nextUid = 0;

            Thread t = new Thread(WorkingProc);
            // A background thread does not keep the process alive after the foreground threads
            // end.
            t.IsBackground = true;
            t.Start();
        }

        /// <summary>
        /// 运行在后台的线程
        /// </summary>
        private void WorkingProc()
        {
            while (true)
            {
                int currentTick = TickCount;
                // Stays int.MaxValue when no active entry is left, and that value goes to Sleep.
                int time = int.MaxValue;

                TimingData[] allData;
                // The snapshot lets handlers run without holding the collection lock; each entry
                // is locked on its own instead.
                lock (Data)
                    allData = Data.ToArray();
                foreach (TimingData td in allData)
                {
                    lock (td)
                    {
                        if (!td.Active)
                            continue;

                        if (td.NextEstimatedTick <= currentTick)
                            td.DoEvent(currentTick);
                        // DoEvent may deactivate the entry, so it is checked again before its next
                        // tick is read.
                        if (!td.Active)
                            continue;

                        // For example, NextEstimatedTick 1500 at tick 1200 gives 300, and the
                        // smallest such gap across entries sets the sleep.
                        int nextTime = td.NextEstimatedTick - currentTick;
                        Debug.Assert(nextTime >= 0);
                        if (nextTime < time)
                            time = nextTime;
                    }
                }

                lock (Data)
                {
                    for (int i = 0; i < Data.Count; i++)
                    {
                        if (!Data[i].Active)
                        {
                            Data.RemoveAt(i);
                            // Steps back so that the element shifted into index i by RemoveAt is
                            // also checked.
                            i--;
                        }
                    }
                }

                m_sleeper.Sleep(time);
            }
        }

        public void DelayDelegate(SimpleDelegate d, int delay)
        {
            DelayData info = new DelayData(d, m_nextUid);
            ++m_nextUid;

            TimingData data = Data[info];
            data.InitTiming(new TimingEventHandler(DelayHandler), delay, 1073741823);
        }

        public void GraduallyChangeIntProperty(PropertyInfo prop, object obj, int startValue, int endValue, int duration, int minDelta, EventHandler changeFinishedHandler)
        {
            // The key matches an existing entry with the same property and object, so the stored
            // TimedObject is read back and updated.
            TimingData td = Data[new PropChangeInfo(prop, obj)];
            PropChangeInfo info = (PropChangeInfo)td.TimedObject;
            info.Start = startValue;
            td.InitTiming(new TimingEventHandler(PropChangerHandler), duration, minDelta);
            info.End = endValue;
            info.ChangeFinishedHandler = changeFinishedHandler;
        }

        private void DelayHandler(TimingData sender, TimingEventArgs e)
        {
            DelayData data = (DelayData)e.TimedObject;
            data.Target.Invoke();
        }

        private void PropChangerHandler(TimingData sender, TimingEventArgs e)
        {
            PropChangeInfo data = (PropChangeInfo)sender.TimedObject;
            // Start 0, End 100 and progress 0.25 give 25; the cast cuts off any fraction.
            int value = (int)(data.Start + (data.End - data.Start) * sender.GetProgress());
            data.Property.SetValue(data.Object, value, null);
            // The finish handler runs only when progress is exactly 1.
            if (sender.GetProgress() == 1f && data.ChangeFinishedHandler != null)
                data.ChangeFinishedHandler(sender, EventArgs.Empty);
        }
        #region PropChangeInfo类
        private class PropChangeInfo
        {
            public readonly PropertyInfo Property;
            public readonly object Object;
            public EventHandler ChangeFinishedHandler;
            public int End, Start;

            public PropChangeInfo(PropertyInfo property, object o)
            {
                Property = property;
                Object = o;
            }

            public override bool Equals(object obj)
            {
                return (obj is PropChangeInfo)
                       && ((PropChangeInfo)obj).Property == Property
                       && ((PropChangeInfo)obj).Object == Object;
            }

            public override int GetHashCode()
            {
                // Uses the same two fields as Equals, so equal keys hash alike.
                return (Property.GetHashCode() << 1) ^ Object.GetHashCode();
            }
        }
        #endregion

        public void OnDataChanged()
        {
            // Wakes the worker so that it works out its sleep again from the changed entries.
            m_sleeper.WakeUp();
        }

        public static TimingManager Instance
        {
            get
            {
                if (s_instance == null)
                    s_instance = new TimingManager();
                return s_instance;
            }
        }

        public static int TickCount
        {
            get
            {
                return Environment.TickCount;
            }
        }

        public TimingDataCollection Data
        {
            get
            {
                return m_data;
            }
        }
    }
}
