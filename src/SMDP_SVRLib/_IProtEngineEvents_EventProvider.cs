/*
 * Tears down the engine's event connection under a lock on the provider: it unadvises each
 * recorded sink by its cookie, then releases the connection point. Once the point is nulled, a
 * later call does nothing.
 */
namespace SMDP_SVRLib {
    
    
    internal sealed partial class _IProtEngineEvents_EventProvider {
        
#pragma warning disable 465
        /// <summary>Unadvises every sink and releases the connection point.</summary>
        public void Finalize() {
#pragma warning restore 465
            System.Threading.Monitor.Enter(this);
            try {
                // If an Unadvise throws, the catch swallows it and the point stays set, so a later
                // call retries every sink.
                if (m_ConnectionPoint != null) {
                    foreach (_IProtEngineEvents_SinkHelper sink in m_aEventSinkHelpers) {
                        m_ConnectionPoint.Unadvise(sink.m_dwCookie);
                    }
                    m_aEventSinkHelpers = null;
                    global::System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                    m_ConnectionPoint = null;
                }
            }
            catch (System.Exception) {
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
    }
}
