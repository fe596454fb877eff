// Stand-in for the UnRar ActiveX control (UnRarOCX.ocx), which can't be had here. A class with
// the control's ProgId that lists and extracts RAR archives through SharpCompress and raises
// the control's events on every sink advised on its connection point for __UnRar.
using System;
using System.Collections.Generic;
using System.IO;
using System.Runtime.InteropServices;
using System.Runtime.InteropServices.ComTypes;
using SharpCompress.Archives;
using SharpCompress.Archives.Rar;

namespace UnRarOCX.StandIn
{
    [ProgId("UnRarOCX.UnRar")]
    [ClassInterface(ClassInterfaceType.None)]
    public class UnRar : _UnRar, IConnectionPointContainer
    {
        private readonly EventConnectionPoint events;

        public UnRar()
        {
            events = new EventConnectionPoint(this);
        }

        /// <summary>Raises RarFileChange with each entry's name in NomFichier, as RAR stores it (with "\").</summary>
        public void Lister(string fichier)
        {
            using (var archive = RarArchive.Open(fichier))
            {
                foreach (var entry in archive.Entries)
                {
                    if (entry.IsDirectory) continue;
                    var file = new RarFile { NomFichier = entry.Key.Replace('/', '\\') };
                    foreach (var sink in events.Sinks) sink.RarFileChange(ref file);
                }
            }
        }

        /// <summary>Writes every entry under the target folder, raising Progression from 0 to 100.</summary>
        public void Decompress(string fichier, string destination)
        {
            using (var archive = RarArchive.Open(fichier))
            {
                var files = new List<RarArchiveEntry>();
                foreach (var entry in archive.Entries)
                    if (!entry.IsDirectory) files.Add(entry);
                RaiseProgression(0);
                for (int i = 0; i < files.Count; i++)
                {
                    string relative = files[i].Key.Replace('\\', Path.DirectorySeparatorChar).Replace('/', Path.DirectorySeparatorChar);
                    string target = Path.Combine(destination.Replace('\\', Path.DirectorySeparatorChar), relative);
                    Directory.CreateDirectory(Path.GetDirectoryName(target));
                    using (var output = File.Create(target))
                        files[i].WriteTo(output);
                    RaiseProgression((short)((i + 1) * 100 / files.Count));
                }
                RaiseProgression(100);
            }
        }

        private void RaiseProgression(short percent)
        {
            foreach (var sink in events.Sinks) sink.Progression(ref percent);
        }

        public void FindConnectionPoint(ref Guid riid, out IConnectionPoint ppCP)
        {
            if (riid != typeof(__UnRar).GUID)
                throw new COMException("No connection point for this interface", unchecked((int)0x80040200));
            ppCP = events;
        }

        public void EnumConnectionPoints(out IEnumConnectionPoints ppEnum)
        {
            // Throws here, where a COM connection point container hands back an enumerator of its
            // connection points.
            throw new NotSupportedException();
        }

        private sealed class EventConnectionPoint : IConnectionPoint
        {
            private readonly IConnectionPointContainer container;
            private readonly Dictionary<int, __UnRar> sinks = new Dictionary<int, __UnRar>();
            private int nextCookie = 1;

            public EventConnectionPoint(IConnectionPointContainer container)
            {
                this.container = container;
            }

            public IEnumerable<__UnRar> Sinks
            {
                get { return new List<__UnRar>(sinks.Values); }
            }

            public void Advise(object pUnkSink, out int pdwCookie)
            {
                pdwCookie = nextCookie++;
                // A sink that does not implement __UnRar throws InvalidCastException here, where a
                // COM connection point's Advise reports CONNECT_E_CANNOTCONNECT.
                sinks.Add(pdwCookie, (__UnRar)pUnkSink);
            }

            public void Unadvise(int dwCookie)
            {
                // An unknown cookie is ignored here, where COM's Unadvise reports
                // CONNECT_E_NOCONNECTION.
                sinks.Remove(dwCookie);
            }

            public void GetConnectionInterface(out Guid pIID)
            {
                pIID = typeof(__UnRar).GUID;
            }

            public void GetConnectionPointContainer(out IConnectionPointContainer ppCPC)
            {
                ppCPC = container;
            }

            public void EnumConnections(out IEnumConnections ppEnum)
            {
                throw new NotSupportedException();
            }
        }
    }
}
