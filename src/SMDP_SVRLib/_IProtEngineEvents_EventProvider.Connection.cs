/*
 * Wraps a COM connection point container and, in Init, looks up the connection point for one fixed
 * interface ID and creates the list for event sink helpers. The constructor only stores the
 * container, so Init must run before the connection point or list is used. Dispose runs the
 * class's own Finalize method.
 */
namespace SMDP_SVRLib {
    
    
    internal sealed partial class _IProtEngineEvents_EventProvider : _IProtEngineEvents_Event, global::System.IDisposable {
        
        private global::System.Runtime.InteropServices.ComTypes.IConnectionPointContainer m_ConnectionPointContainer;
        
        private global::System.Collections.ArrayList m_aEventSinkHelpers;
        
        private global::System.Runtime.InteropServices.ComTypes.IConnectionPoint m_ConnectionPoint;
        
        private void Init() {
            global::System.Runtime.InteropServices.ComTypes.IConnectionPoint pPoint = null;
            System.Guid g1 = new System.Guid(313451293, -9820, 17535, 144, 144, 72, 46, 197, 139, 147, 123);
            // A failing HRESULT from FindConnectionPoint surfaces as a COMException, so the fields
            // below stay unset.
            m_ConnectionPointContainer.FindConnectionPoint(ref g1, out pPoint);
            m_ConnectionPoint = pPoint;
            m_aEventSinkHelpers = new global::System.Collections.ArrayList();
        }
        
        public _IProtEngineEvents_EventProvider(object pc) {
            // The cast throws InvalidCastException when pc lacks IConnectionPointContainer; a null
            // pc is stored as null.
            this.m_ConnectionPointContainer = ((global::System.Runtime.InteropServices.ComTypes.IConnectionPointContainer)(pc));
        }
        
        /// <summary>Free up resources.</summary>
        public void Dispose() {
            this.Finalize();
            // Finalize here is a plain method that the runtime never calls; SuppressFinalize only
            // spares the object the finalization queue.
            System.GC.SuppressFinalize(this);
        }
    }
}
