/*
 * Declares plain data structures nested inside an interface, holding project, contact, position,
 * load and result values as public fields with no behaviour. Some nest others: the position data
 * set embeds a position-properties value, and the member-load record carries arrays of
 * section-force and reaction records.
 */
namespace StructurenDefinieren
{
    /// <summary>
    /// The interface declares no members of its own; it only serves as an enclosing scope, so the
    /// structs are named as SructurenDefInterface.PrivateStatikStablast and so on.
    /// </summary>
    public interface SructurenDefInterface
    {
        public struct PrivateLastzusammenstellungProperties
        {
            public int LastID;
            public string ModulIndex;
            public string PostionName;
            public string Inhalt;
        }
        public struct PrivatePositionDataSet
        {
            /// <summary>
            /// Embedded by value, so copying the set copies these properties, while the three
            /// string arrays below stay shared references.
            /// </summary>
            public PrivatePositionProperties CurPosProperties;
            public string[] T10;
            public string[] T50;
            public string[] MEMO;
        }
        public struct PrivatePositionProperties
        {
            public string PositionName;
            public string ModulIndex;
            public string Description;
            public int StatusBerechnung;
            public int StatusNachweis;
            public string ErgebnisText;
        }
        public struct PrivateProjectProperties
        {
            public string ProjectName;
            public string Description;
            public string FileName;
            public string FileDirectory;
        }
        public struct PrivatePropertiesSachbearbeiter
        {
            public string Name;
            public string Tel;
            public string Fax;
        }
        public struct PrivateStatikStablast
        {
            public string LastBezeichnung;
            public int Gruppe;
            public int KLED;
            public int Direction;
            public int DB_ID;
            public int LinkDB_ID;
            public int StabNr;
            public float LastOrdinateLinks;
            public float LastOrdinateRechts;
            public float LastKoordinateLinks;
            public float LastKoordinateRechts;
            public float LastFaktor;
            public int LastTyp;
            /// <summary>
            /// Two-dimensional and never allocated here, so it stays null until a caller assigns an
            /// array, and copies of the record share that same array.
            /// </summary>
            public PrivateStatikVVStabSchnittgroessen[,] SS_ELF;
            public PrivateStatikVVLagerReaktionen[] LR_ESL;
        }
        public struct PrivateStatikVVLagerReaktionen
        {
            public double Lager_H;
            public double Lager_V;
            public double Lager_M;
        }
        public struct PrivateStatikVVStabSchnittgroessen
        {
            public double f_Stab;
            public double w_Stab;
            public double N_Stab;
            public double Q_Stab;
            public double M_Stab;
        }
    }
}
