/*
 * Forwards each event of UnRarOCX.__UnRar to the owning AxUnRar as an event-args object, then
 * writes the args' value back to the ref parameter, so a handler's change reaches the caller.
 */
using System.Runtime.InteropServices;

namespace AxUnRarOCX 
{
    #region BaseEventMulticaster
    
    /// <summary>
    /// COM sees only the implemented interface, with no generated class interface.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None)]
    public class AxUnRarEventMulticaster : UnRarOCX.__UnRar {
        
        /// <summary>
        /// Target whose Raise methods receive every forwarded event.
        /// </summary>
        private AxUnRar parent;
        
        public AxUnRarEventMulticaster(AxUnRar parent) {
            this.parent = parent;
        }
        
        #region Event wrapper methods
        
        public virtual void RarFileChange(ref UnRarOCX.RarFile fichierEnCours) {
            __UnRar_RarFileChangeEvent e = new __UnRar_RarFileChangeEvent(fichierEnCours);
            parent.RaiseOnRarFileChange(parent, e);
            fichierEnCours = e.fichierEnCours;
        }
        
        public virtual void Progression(ref short pourcent) {
            __UnRar_ProgressionEvent e = new __UnRar_ProgressionEvent(pourcent);
            parent.RaiseOnProgression(parent, e);
            pourcent = e.pourcent;
        }
        #endregion
    }
    #endregion

}
