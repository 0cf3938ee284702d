/*
 * Keeps a SimpleDelegate's method but holds its target only weakly, so the target can be
 * collected; invoking or comparing uses reflection and does nothing, or returns false, once the
 * target is gone.
 */
using System;
using System.Reflection;
using System.Security;

namespace SolroRa.EntrySet.Common
{
    [SecuritySafeCritical]
	class WeakBoundSimpleDelegate
	{
		readonly WeakReference m_Target;
		readonly MethodInfo m_Method;

		public WeakBoundSimpleDelegate(SimpleDelegate d)
		{
			m_Target = new WeakReference(d.Target);
			m_Method = d.Method;
		}

		public bool IsAlive
		{
			get { return m_Target.IsAlive; }
		}

		public void Invoke()
		{
			try
			{
                // Reading the target once into a local keeps it alive for the call, so a
                // collection after the null check cannot drop it.
                object target = m_Target.Target;
                if (target != null)	// this prevents InvalidOperationException if the object is dead
				    m_Method.Invoke(target, new object[] { });
			}
			catch(InvalidOperationException)
			{
                // don't do anything here
				// just ignore this exception
			}
		}

		public bool EqualsToDelegate(SimpleDelegate d)
		{
			try
			{
                if (!m_Target.IsAlive)
                    return false;
				return m_Target.Target == d.Target && m_Method.Equals(d.Method);
			}
            catch (InvalidOperationException)
			{
				return false;
			}
		}
	}
}
