/*
 * Wraps a COM object in a Windows Forms control and turns its callbacks into ordinary .NET events.
 * CreateSink builds the object and its event subscription lazily: it runs from EndInit and again
 * before each Lister or Decompress call, so those methods work even if the designer never called
 * EndInit. The sink is built with a reference to this control, and the internal Raise methods fire
 * the public events. Dispose ends the subscription with the cookie that Advise returned.
 */
using System.ComponentModel;
using System.Runtime.InteropServices.ComTypes;
using System.Windows.Forms;

namespace AxUnRarOCX
{
    /// <summary>
    /// Hosts the UnRar control: creates it by its ProgId, advises an AxUnRarEventMulticaster on
    /// its connection point for __UnRar and raises the control's events on this component.
    /// A plain Control rather than an AxHost, which cannot be shown under Mono.
    /// </summary>
    public class AxUnRar : Control, ISupportInitialize
    {
        private UnRarOCX._UnRar ocx;
        private AxUnRarEventMulticaster eventMulticaster;
        /// <summary>
        /// Set by FindConnectionPoint and cleared in Dispose; cookie identifies the one Advise made
        /// on it, so that Unadvise can undo exactly that subscription.
        /// </summary>
        private IConnectionPoint connectionPoint;
        private int cookie;

        public event __UnRar_RarFileChangeEventHandler RarFileChange;
        public event __UnRar_ProgressionEventHandler Progression;

        /// <summary>The control's saved state, kept as the designer sets it.</summary>
        public AxHost.State OcxState { get; set; }

        void ISupportInitialize.BeginInit() { }

        void ISupportInitialize.EndInit()
        {
            CreateSink();
        }

        private void CreateSink()
        {
            // After the first successful call ocx is set, so later calls from Lister, Decompress
            // or another EndInit advise no second sink.
            if (ocx != null) return;
            object control = Microsoft.VisualBasic.Interaction.CreateObject("UnRarOCX.UnRar", "");
            ocx = (UnRarOCX._UnRar)control;
            eventMulticaster = new AxUnRarEventMulticaster(this);
            // The connection point is looked up by the Guid attribute on the event interface, so
            // that GUID must match the one the COM object serves.
            System.Guid iid = typeof(UnRarOCX.__UnRar).GUID;
            ((IConnectionPointContainer)control).FindConnectionPoint(ref iid, out connectionPoint);
            connectionPoint.Advise(eventMulticaster, out cookie);
        }

        public virtual void Lister(string fichier)
        {
            CreateSink();
            ocx.Lister(fichier);
        }

        public virtual void Decompress(string fichier, string destination)
        {
            CreateSink();
            ocx.Decompress(fichier, destination);
        }

        protected override void Dispose(bool disposing)
        {
            // Only the disposing path unadvises, and nulling the field makes a repeated Dispose
            // skip it.
            if (disposing && connectionPoint != null)
            {
                connectionPoint.Unadvise(cookie);
                connectionPoint = null;
            }
            base.Dispose(disposing);
        }

        internal void RaiseOnRarFileChange(object sender, __UnRar_RarFileChangeEvent e)
        {
            if (RarFileChange != null) RarFileChange(sender, e);
        }

        internal void RaiseOnProgression(object sender, __UnRar_ProgressionEvent e)
        {
            if (Progression != null) Progression(sender, e);
        }
    }

    public delegate void __UnRar_RarFileChangeEventHandler(object sender, __UnRar_RarFileChangeEvent e);

    public class __UnRar_RarFileChangeEvent
    {
        public UnRarOCX.RarFile fichierEnCours;

        public __UnRar_RarFileChangeEvent(UnRarOCX.RarFile fichierEnCours)
        {
            this.fichierEnCours = fichierEnCours;
        }
    }

    public delegate void __UnRar_ProgressionEventHandler(object sender, __UnRar_ProgressionEvent e);

    public class __UnRar_ProgressionEvent
    {
        public short pourcent;

        public __UnRar_ProgressionEvent(short pourcent)
        {
            this.pourcent = pourcent;
        }
    }
}
