// Stand-in for the MMVARI ActiveX control's connection points, which these machines can't have
// (no COM). It serves one connection point for each source interface that the control's class
// names in ComSourceInterfaces, keeps the sinks advised there and fires an event into them by
// DispId, as the control does through IDispatch.
using System;
using System.Collections.Generic;
using System.Linq;
using System.Reflection;
using System.Runtime.InteropServices;
using System.Runtime.InteropServices.ComTypes;

namespace MMVARILib.Stubs {

    public sealed class ActiveXControlStandIn : IConnectionPointContainer {

        private const int CONNECT_E_NOCONNECTION = unchecked((int) 0x80040200);
        private readonly Dictionary<Guid, ConnectionPointStandIn> m_Points = new Dictionary<Guid, ConnectionPointStandIn>();

        public ActiveXControlStandIn(Type controlClass) {
            string names = controlClass.GetCustomAttribute<ComSourceInterfacesAttribute>().Value;
            foreach (string name in names.Split(new[] { '\0' }, StringSplitOptions.RemoveEmptyEntries)) {
                Type source = controlClass.Assembly.GetType(name, true);
                m_Points.Add(source.GUID, new ConnectionPointStandIn(this, source));
            }
        }

        /// <summary>Calls the method with this DispId on every sink advised for the source interface.</summary>
        public void Fire(Type sourceInterface, int dispId, params object[] args) {
            m_Points[sourceInterface.GUID].Fire(dispId, args);
        }

        public void FindConnectionPoint(ref Guid riid, out IConnectionPoint ppCP) {
            ConnectionPointStandIn point;
            if (!m_Points.TryGetValue(riid, out point)) {
                throw new COMException("No connection point for " + riid, CONNECT_E_NOCONNECTION);
            }
            ppCP = point;
        }

        public void EnumConnectionPoints(out IEnumConnectionPoints ppEnum) {
            // Throws here, while a real connection point container returns an enumerator over its
            // points.
            throw new NotImplementedException();
        }

        private sealed class ConnectionPointStandIn : IConnectionPoint {

            private readonly IConnectionPointContainer m_Container;
            private readonly Type m_Interface;
            private readonly Dictionary<int, object> m_Sinks = new Dictionary<int, object>();
            private int m_NextCookie;

            public ConnectionPointStandIn(IConnectionPointContainer container, Type sourceInterface) {
                m_Container = container;
                m_Interface = sourceInterface;
            }

            public void Fire(int dispId, object[] args) {
                MethodInfo method = m_Interface.GetMethods().Single(m => m.GetCustomAttribute<DispIdAttribute>().Value == dispId);
                foreach (object sink in m_Sinks.Values.ToList()) {
                    method.Invoke(sink, args);
                }
            }

            public void Advise(object pUnkSink, out int pdwCookie) {
                if (!m_Interface.IsInstanceOfType(pUnkSink)) {
                    // A real connection point refuses such a sink by returning
                    // CONNECT_E_CANNOTCONNECT, not by throwing InvalidCastException.
                    throw new InvalidCastException("The sink does not implement " + m_Interface.Name);
                }
                pdwCookie = ++m_NextCookie;
                m_Sinks.Add(pdwCookie, pUnkSink);
            }

            public void Unadvise(int dwCookie) {
                if (!m_Sinks.Remove(dwCookie)) {
                    throw new COMException("No sink is advised with cookie " + dwCookie, CONNECT_E_NOCONNECTION);
                }
            }

            public void GetConnectionInterface(out Guid pIID) {
                pIID = m_Interface.GUID;
            }

            public void GetConnectionPointContainer(out IConnectionPointContainer ppCPC) {
                ppCPC = m_Container;
            }

            public void EnumConnections(out IEnumConnections ppEnum) {
                // Throws here, while a real connection point returns an enumerator over its
                // current connections.
                throw new NotImplementedException();
            }
        }
    }
}
