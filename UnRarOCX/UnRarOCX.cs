using System.Runtime.InteropServices;

namespace UnRarOCX
{
    /// <summary>The entry that the control reports while it lists an archive.</summary>
    public struct RarFile
    {
        public string NomFichier;
    }

    /// <summary>The control's own members.</summary>
    public interface _UnRar
    {
        void Lister(string fichier);
        void Decompress(string fichier, string destination);
    }

    /// <summary>The control's event interface; its connection point is found by this GUID.</summary>
    [Guid("70699872-986A-11D3-BEAB-0080C8FBFF6B")]
    public interface __UnRar
    {
        void RarFileChange(ref RarFile fichierEnCours);
        void Progression(ref short pourcent);
    }

    public delegate void __UnRar_RarFileChangeEventHandler(ref RarFile fichierEnCours);
    public delegate void __UnRar_ProgressionEventHandler(ref short pourcent);

    public interface __UnRar_Event
    {
        void add_RarFileChange(__UnRar_RarFileChangeEventHandler handler);
        void remove_RarFileChange(__UnRar_RarFileChangeEventHandler handler);
        void add_Progression(__UnRar_ProgressionEventHandler handler);
        void remove_Progression(__UnRar_ProgressionEventHandler handler);
    }

    /// <summary>One advised sink per handler: it hands each event on to its delegate.</summary>
    [ClassInterface(ClassInterfaceType.None)]
    public sealed class __UnRar_SinkHelper : __UnRar
    {
        public int m_dwCookie;
        public __UnRar_RarFileChangeEventHandler m_RarFileChangeDelegate;
        public __UnRar_ProgressionEventHandler m_ProgressionDelegate;

        public void RarFileChange(ref RarFile fichierEnCours)
        {
            if (m_RarFileChangeDelegate != null)
                m_RarFileChangeDelegate(ref fichierEnCours);
        }

        public void Progression(ref short pourcent)
        {
            if (m_ProgressionDelegate != null)
                m_ProgressionDelegate(ref pourcent);
        }
    }
}
