/*
 * Lets a thread sleep up to a timeout while another thread can wake it early. A wake-up sent while
 * the sleeper is awake is counted and cancels the next Sleep instead. WakeUp waits on the
 * restoring event, which Sleep sets after its wait.
 */
using System.Threading;
using System.Security;

namespace SolroRa.EntrySet.Lists
{
	[SecuritySafeCritical]
	public class Sleeper
	{
		private readonly ManualResetEvent m_restoringEvent;
		private readonly ManualResetEvent m_waitingEvent;
		private bool m_awake;
		/// <summary>
		/// Each wake-up banked here makes one later Sleep return at once without waiting.
		/// </summary>
		private int m_wakeUpsRemaining;

		public Sleeper()
		{
			m_waitingEvent = new ManualResetEvent(false);
			m_restoringEvent = new ManualResetEvent(false);
			m_wakeUpsRemaining = 0;
			m_awake = true;
		}

		public void Sleep(int ms)
		{
			lock (this)
			{
				if (m_wakeUpsRemaining > 0)
				{
					m_wakeUpsRemaining--;
					return;
				}
				m_awake = false;
			}
			m_waitingEvent.WaitOne(ms, false);
			m_awake = true;
			// The waiting event is reset before signalling back, so a later Sleep blocks rather
			// than passing straight through on the old signal.
			m_waitingEvent.Reset();
			m_restoringEvent.Set();
		}

		public void WakeUp()
		{
 			lock (this)
			{
				if (m_awake)
				{
					m_wakeUpsRemaining++;
					return;
				}
 				m_waitingEvent.Set();
 				m_restoringEvent.WaitOne();
 				m_restoringEvent.Reset();
 			}
 		}
	}
}
