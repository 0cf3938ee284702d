/*
 * Runs timed work on one background thread: delayed delegate calls and gradual changes of integer
 * properties set through reflection. Each request becomes a TimingData in a shared collection,
 * looked up by a request object. The worker loop fires every entry whose next tick has arrived,
 * drops inactive entries, then sleeps until the earliest pending tick. OnDataChanged wakes the
 * sleeper early. Targets that are Controls with a window handle get their calls marshalled to
 * their own thread through Control.Invoke.
 */
using System;
using System.Threading;
using System.Reflection;
using System.Diagnostics;
using System.Windows.Forms;
using SolroRa.EntrySet.Lists;

namespace SolroRa.EntrySet.Common
{
	[System.Security.SecuritySafeCritical]
	internal class TimingManager
	{
		/// <summary>
		/// Created lazily by Instance, and the constructor starts the worker thread, so the first
		/// access to Instance starts timing.
		/// </summary>
		static TimingManager s_instance = null;

		readonly TimingDataCollection m_data;
		readonly Sleeper m_sleeper;

		/// <summary>
		/// Incremented for each delayed call, so every DelayData built here carries a different id.
		/// </summary>
		int m_nextUid;

		private TimingManager()
		{
			m_data = new TimingDataCollection();
			m_sleeper = new Sleeper();
		
			m_nextUid = 0;

			Thread timingThread = new Thread(WorkingProc);
			// A background thread does not keep the process alive once the foreground threads have
			// exited.
			timingThread.IsBackground = true;
			timingThread.Start();
		}

		private void WorkingProc()
		{
			while(true)
			{
				int curTick = TickCount;
				int minTimeout = Int32.MaxValue;

				TimingData[] tds;

				// Copying under the lock lets entries fire without holding the collection lock, so
				// other threads can add entries meanwhile.
				lock(Data) tds = Data.ToArray();

				foreach(TimingData td in tds)
				{
					lock(td)
					{
						if(!td.Active) continue;

						if(td.NextEstimatedTick <= curTick)
						{
							td.DoEvent(curTick);
						}

						if(!td.Active) continue;

						// Example: a next tick of 1500 at tick 1200 gives 300 ms. The smallest
						// value over active entries becomes the sleep time, and with no active
						// entry it stays Int32.MaxValue.
						int toWait = td.NextEstimatedTick - curTick;
						Debug.Assert(toWait >= 0);
						if(toWait < minTimeout) minTimeout = toWait;
					}
				}

				lock(Data)
				{
					for(int i = 0; i < Data.Count; ++i)
					{
						if(!Data[i].Active)
						{
							Data.RemoveAt(i);
							// Stepping back keeps the element that shifted into slot i from being
							// skipped.
							--i;
						}
					}
				}

				m_sleeper.Sleep(minTimeout);
			}
		}

		public void DelayDelegate(SimpleDelegate d, int delay)
		{
			DelayData delayData = new DelayData(d, m_nextUid);
			++m_nextUid;
			
			TimingData td = Data[delayData];
			td.InitTiming(DelayHandler, delay, Int32.MaxValue / 2);
		}

		public void DelayDelegate(Delegate d, object[] pars, int delay)
		{
			DelayData delayData = new DelayData(d, m_nextUid, pars);
			++m_nextUid;

			TimingData td = Data[delayData];
			td.InitTiming(DelayHandler, delay, Int32.MaxValue / 2);
		}

		private class PropChangeInfo
		{
			public readonly object Object;
			public readonly PropertyInfo Property;

			public int Start, End;
			
			public EventHandler ChangeFinishedHandler;
			public EventHandler SingleChangeDoneHandler;

			public PropChangeInfo(PropertyInfo property, object o)
			{
				Property = property;
				Object = o;
				SingleChangeDoneHandler = null;
			}

			/// <summary>
			/// Equality uses only the PropertyInfo reference and the target object, so requests for
			/// the same property on the same object compare equal.
			/// </summary>
			public override bool Equals(object obj)
			{
				if(!(obj is PropChangeInfo)) return false;

				PropChangeInfo inf = (PropChangeInfo)obj;

				if((object)inf.Property != (object)this.Property) return false;
				if(inf.Object != this.Object) return false;

				return true;
			}

			public override int GetHashCode()
			{
				return (Property.GetHashCode() << 1) ^ Object.GetHashCode();
			}
		}

		public void GraduallyChangeIntProperty(PropertyInfo prop, object obj, int startValue, int endValue,
			int duration, int minDelta, EventHandler changeFinishedHandler)
		{
			GraduallyChangeIntProperty(prop, obj, startValue, endValue, duration, minDelta, changeFinishedHandler, null);
		}

		public void GraduallyChangeIntProperty(PropertyInfo prop, object obj, int startValue, int endValue,
			int duration, int minDelta, EventHandler changeFinishedHandler, EventHandler singleChangeDoneHandler)
		{
			PropChangeInfo pci = new PropChangeInfo(prop, obj);

			// The lookup returns the stored TimingData, whose TimedObject may be an earlier
			// PropChangeInfo equal to this one.
			TimingData td = Data[pci];

			pci = (PropChangeInfo)td.TimedObject; // use object saved in TimingData

			pci.Start = startValue;
			td.InitTiming(PropChangerHandler, duration, minDelta);

			pci.End = endValue;
			pci.ChangeFinishedHandler = changeFinishedHandler;
			pci.SingleChangeDoneHandler = singleChangeDoneHandler;
		}

		private void InvokeInTargetThreadIfPossible(Delegate d, object[] pars)
		{
			if(IsControlThatCanInvoke(d.Target))
			{
				Control c = (Control)d.Target;
				c.Invoke(d, pars);
			}
			else d.DynamicInvoke(pars);
		}

		internal static bool IsControlThatCanInvoke(object o)
		{
			// Control.Invoke needs a window handle, so a control without one is treated like a
			// plain object and called directly.
			return ((o is Control) && (o != null) && (((Control)o).IsHandleCreated));
		}

		private void DelayHandler(TimingData sender, TimingEventArgs e)
		{
			DelayData delayData = (DelayData)e.TimedObject;

			try
			{
				if(IsControlThatCanInvoke(delayData.Delegate.Target))
				{
					Control c = (Control)delayData.Delegate.Target;
					c.Invoke(delayData.Delegate, delayData.Params);
				}
				else delayData.Delegate.Method.Invoke(delayData.Delegate.Target, delayData.Params);
			}
			catch(TargetInvocationException exc)
			{
				// Rethrowing the inner exception surfaces the delegate's own exception on the
				// timing thread instead of the reflection wrapper.
				throw exc.InnerException;
			}
		}

		private void PropChangerHandler(TimingData sender, TimingEventArgs e)
		{
			PropChangeInfo pi = (PropChangeInfo)sender.TimedObject;

			// Linear interpolation truncated toward zero: Start 10, End 110 and progress 0.255
			// give 10 + 25.5 = 35.5, which is stored as 35.
			int iValue = (int)(pi.Start + ((pi.End - pi.Start) * sender.GetProgress()));

			if(IsControlThatCanInvoke(pi.Object))
			{
				Control c = (Control)pi.Object;
				PropertyChangerDelegate d = new PropertyChangerDelegate(PropertyChanger);
				c.Invoke(d, new object[]{ pi.Object, pi.Property, iValue });
			}
			else pi.Property.SetValue(pi.Object, iValue, new object[] { });

			if(pi.SingleChangeDoneHandler != null)
				InvokeInTargetThreadIfPossible(pi.SingleChangeDoneHandler,
					new object[]{ sender, EventArgs.Empty });

			// The finished handler runs only on the step where progress is exactly 1.0f.
			if((sender.GetProgress() == 1.0f) && (pi.ChangeFinishedHandler != null))
				InvokeInTargetThreadIfPossible(pi.ChangeFinishedHandler,
					new object[]{ sender, EventArgs.Empty });
		}

		private delegate void PropertyChangerDelegate(object o, PropertyInfo pi, object val);
		private void PropertyChanger(object o, PropertyInfo pi, object val)
		{
			pi.SetValue(o, val, new object[] { });
		}

		/// <summary>
		/// Wakes the worker before its timeout ends, so new or changed entries are checked at once.
		/// </summary>
		public void OnDataChanged()
		{
			m_sleeper.WakeUp();
		}

		public static TimingManager Instance
		{
			get
			{
				if(s_instance == null) s_instance = new TimingManager();
				return s_instance;
			}
		}

		public static int TickCount
		{
    		get{ return Environment.TickCount; }
		}

		public TimingDataCollection Data
		{
    		get{ return m_data; }
		}
	}
}
