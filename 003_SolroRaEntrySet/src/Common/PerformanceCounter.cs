/*
 * Times a code block: construction records the current ticks, and Dispose writes the elapsed time
 * to debug output.
 */
using System;

namespace SolroRa.EntrySet.Common
{
	internal class PerformanceCounter : IDisposable
	{
		private readonly long m_Ticks;
        private string m_Name;

        public PerformanceCounter( string name )
		{
			m_Ticks = DateTime.Now.Ticks;
            m_Name = name;
        }


		~PerformanceCounter()
		{
		}

		public void Dispose()
		{
			// Ticks are 100-nanosecond units, so 15,000,000 ticks prints as 00:00:01.5000000.
			TimeSpan duration = new TimeSpan( DateTime.Now.Ticks - m_Ticks );
            System.Diagnostics.Debug.WriteLine(duration.ToString());
		}
	}
}
