/*
 * Keeps one cookie for each added handler and finds the connection point only on the first Add, so
 * the container is not queried until events are used. Add and Remove both lock the cookie list,
 * and that lock also guards the one-time lookup.
 */
using System;
using System.Collections.Generic;
using System.Runtime.InteropServices.ComTypes;

namespace MMVARILib {
    /// <summary>
    /// Joins event handlers to a control's connection point for one source interface: each added
    /// handler gets a sink of its own, advised on that point; removing the handler unadvises its sink.
    /// </summary>
    internal abstract class ConnectionPointEventProvider {

        private readonly IConnectionPointContainer m_ConnectionPointContainer;
        private readonly Guid m_SourceInterface;
        /// <summary>
        /// Kept in add order. A handler added twice has two entries, each with its own cookie.
        /// </summary>
        private readonly List<KeyValuePair<Delegate, int>> m_Cookies = new List<KeyValuePair<Delegate, int>>();
        private IConnectionPoint m_ConnectionPoint;

        protected ConnectionPointEventProvider(object pointContainer, Type sourceInterface) {
            m_ConnectionPointContainer = (IConnectionPointContainer) pointContainer;
            m_SourceInterface = sourceInterface.GUID;
        }

        protected abstract object CreateSink(Delegate handler);

        protected void Add(Delegate handler) {
            lock (m_Cookies) {
                if (m_ConnectionPoint == null) {
                    Guid iid = m_SourceInterface;
                    m_ConnectionPointContainer.FindConnectionPoint(ref iid, out m_ConnectionPoint);
                }
                int cookie;
                // If Advise throws, nothing is added to the list.
                m_ConnectionPoint.Advise(CreateSink(handler), out cookie);
                m_Cookies.Add(new KeyValuePair<Delegate, int>(handler, cookie));
            }
        }

        protected void Remove(Delegate handler) {
            lock (m_Cookies) {
                int i = m_Cookies.FindLastIndex(c => c.Key.Equals(handler));
                // This is also the path when Remove runs before any Add, so the connection point,
                // still null then, is never touched.
                if (i < 0) {
                    return;
                }
                // Unadvise runs before RemoveAt, so an entry whose Unadvise throws stays in the
                // list.
                m_ConnectionPoint.Unadvise(m_Cookies[i].Value);
                m_Cookies.RemoveAt(i);
            }
        }
    }
}
