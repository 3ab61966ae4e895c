/*
 * Wraps the OLE DB connections to the Jet program, template, VM and project databases, and runs
 * the reads and writes for project properties, position data, the project list, load summaries,
 * language texts and distributor settings. ProgrammDatenbankenInitialisieren and
 * ProjektDatenbankenInitialisieren only build the connection objects from the path properties.
 * Each later method opens its connection, runs one or two statements and closes it again in a
 * finally block. Because of this, no method may be called while the connection it uses is already
 * open, and the static getDataTableFromDB helpers follow the same open, fill and close pattern.
 * Values are passed as positional ? parameters, which OLE DB binds in the order they are added,
 * not by name.
 */
using System;
using System.Data;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using static StructurenDefinieren.SructurenDefInterface;

namespace MyDBCom
{

    public class DBCommands
    {
        /// <summary>
        /// Read by set_DataIntoProjektListe, which takes the project name and file path for the
        /// project list row from it, so it must be set before that method or ProjektFlagSetzen
        /// runs.
        /// </summary>
        private PrivateProjectProperties _curProject;
        private string _dateiEndungProgrammDB;
        private string _dateiEndungProjektDB;

        /// <summary>
        /// Connection string fragment appended after the Data Source part of every connection
        /// string built in this class.
        /// </summary>
        private string _DB_PROVIDER;

        private OleDb.OleDbConnection _conMaste_DB;
        private OleDb.OleDbConnection _conNormDB;
        private OleDb.OleDbConnection _conNormLastannahmenDB;
        private OleDb.OleDbConnection _conProgrDB;
        private OleDb.OleDbConnection _conProjectDB;
        private OleDb.OleDbConnection _conTemplate_DB;

        // Deklarationen der DB-Connections
        private OleDb.OleDbConnection _conVM_DB;

        private string _FIRM;

        /// <summary>
        /// File name without extension of the program database, combined with MyPath and
        /// DateiEndungProgrammDB to form the ConProgrDB data source.
        /// </summary>
        private string _Struc_DB;

        private DataSet _program_DataSet;
        private DataTable _tab_Module;
        /// <summary>
        /// Directory prefix placed directly before each program database file name, so it must end
        /// with a path separator; for MyPath "data\" and Struc_DB "struc" the data source becomes
        /// "data\struc.pbdb".
        /// </summary>
        private string _myPath;
        /// <summary>
        /// File name without extension of the VM database; VM_PW is inserted as its Jet database
        /// password.
        /// </summary>
        private string _VM_DB;
        private string _VM_PW;

        public string MyPath
    {
            get { return _myPath; }
            set { _myPath = value; }
        }

        public string FIRM
    {
            get { return _FIRM; }
            set { _FIRM = value; }
        }

        public string VM_DB
    {
            get { return _VM_DB; }
            set { _VM_DB = value; }
        }

        public string VM_PW
    {
            get { return _VM_PW; }
            set { _VM_PW = value; }
        }

        public string Struc_DB
    {
            get { return _Struc_DB; }
            set { _Struc_DB = value; }
        }

        public PrivateProjectProperties CurProject
    {
            get { return _curProject; }
            set { _curProject = value; }
        }

        public OleDb.OleDbConnection ConProgrDB
    {
            get { return _conProgrDB; }
            set { _conProgrDB = value; }
        }

        public OleDb.OleDbConnection ConProjectDB
    {
            get { return _conProjectDB; }
            set { _conProjectDB = value; }
        }

        public OleDb.OleDbConnection ConNormDB
    {
            get { return _conNormDB; }
            set { _conNormDB = value; }
        }

        public OleDb.OleDbConnection ConNormLastannahmenDB
    {
            get { return _conNormLastannahmenDB; }
            set { _conNormLastannahmenDB = value; }
        }

        public OleDb.OleDbConnection ConVM_DB
    {
            get { return _conVM_DB; }
            set { _conVM_DB = value; }
        }

        public OleDb.OleDbConnection ConMaste_DB
    {
            get { return _conMaste_DB; }
            set { _conMaste_DB = value; }
        }

        public OleDb.OleDbConnection ConTemplate_DB
    {
            get { return _conTemplate_DB; }
            set { _conTemplate_DB = value; }
        }

        public string DateiEndungProjektDB
    {
            get { return _dateiEndungProjektDB; }
        }

        public string DateiEndungProgrammDB
    {
            get { return _dateiEndungProgrammDB; }
        }

        public string DB_PROVIDER
    {
            get { return _DB_PROVIDER; }
        }

        // Properties für das Systemdataset
        public DataSet Program_DataSet
    {
            get { return _program_DataSet; }
        }

        // Eigenschaften für die Zugriffsmethoden auf Tabellen im _SystemDataset

        // Modulliste
        public DataTable Tab_Module
    {
            get { return _tab_Module; }
            set { _tab_Module = value; }
        }

        // Konstruktor
        public DBCommands()
        {
            // Betriebsdatenbank
            _dateiEndungProjektDB = ".pbdb";
            _dateiEndungProgrammDB = ".pbdb";

            // Datenbankparameter OLEDB
            _DB_PROVIDER = "Provider=Microsoft.Jet.OLEDB.4.0";

            _program_DataSet = new System.Data.DataSet();
        }

        ///////////////////////////////////////////////////////////////////////////////////////////////////
        // Datenbankprozeduren
        ///////////////////////////////////////////////////////////////////////////////////////////////////

        public void ProgrammDatenbankenInitialisieren()
        {
            string DB_STRING;

            // MyPath, Struc_DB, VM_DB and VM_PW are read at this moment, so they must be set
            // before this call, and changing them later does not alter connections already built.
            // The connections are only constructed here and stay closed until a method opens them.
            DB_STRING = "Data Source=" + MyPath + "file_temp" + DateiEndungProgrammDB + ";" + DB_PROVIDER;
            ConTemplate_DB = new OleDb.OleDbConnection(DB_STRING);

            DB_STRING = "Data Source=" + MyPath + Struc_DB + DateiEndungProgrammDB + ";" + DB_PROVIDER + ";Jet OLEDB:Database Password=<DB_PASSWORD>";
            ConProgrDB = new OleDb.OleDbConnection(DB_STRING);

            DB_STRING = "Data Source=" + MyPath + VM_DB + DateiEndungProgrammDB + ";" + DB_PROVIDER + ";Jet OLEDB:Database Password=" + VM_PW;
            ConVM_DB = new OleDb.OleDbConnection(DB_STRING);
        }

        public void ProjektDatenbankenInitialisieren(string DateiPfad)
        {
            string DB_STRING;

            // Projektdatenbank
            DB_STRING = "Data Source=" + DateiPfad + ";" + DB_PROVIDER;
            // DateiPfad is used as the complete data source, including directory and extension,
            // unlike the program databases, whose names are assembled from MyPath and the
            // extension.
            ConProjectDB = new OleDb.OleDbConnection(DB_STRING);
        }

        // Schreiben von Eigenschaften in die Tabelle Tab_Projekteigenschaften

        public void ProjektEigenschaftSetzen(string CurPropertyName, string CurPropertyVal)
        {
            string UpdStr;
            // Only an existing row whose ProjektEigenschaft equals CurPropertyName is changed; an
            // unknown name updates nothing and inserts no row. A null name or value is sent as an
            // empty string.
            UpdStr = "UPDATE Tab_ProjektEigenschaften SET Wert=? WHERE ProjektEigenschaft=?;";
            var com = new OleDb.OleDbCommand(UpdStr, ConProjectDB);
            com.Parameters.AddWithValue("@Wert", CurPropertyVal ?? "");
            com.Parameters.AddWithValue("@ProjektEigenschaft", CurPropertyName ?? "");
            // Open throws if ConProjectDB is already open, so callers must not hold this
            // connection open across the call; the finally block closes it even when the update
            // fails.
            ConProjectDB.Open();
            try
            {
                com.ExecuteNonQuery();
            }
            finally
            {
                ConProjectDB.Close();
            }
        }

        /// <summary>
        /// The new row is added to the in-memory table and then written to the database with an
        /// INSERT.
        /// </summary>
        public void AddNewLastzusammenstellung(PrivateLastzusammenstellungProperties CurLastData)
        {
            string SelStr;
            SelStr = "SELECT * FROM Tab_LastZusammenstellung;";
            // getDataTableFromDB opens and closes ConProgrDB itself, so it has to run before the
            // Open below; if it ran afterwards it would find the connection already open.
            DataTable CurDataTable = getDataTableFromDB(SelStr, ConProgrDB);
            DataRow CurDataRow;

            ConProgrDB.Open();
            CurDataRow = CurDataTable.NewRow();
            CurDataRow["ModulIndex"] = CurLastData.ModulIndex;
            CurDataRow["PositionName"] = CurLastData.PostionName;
            CurDataRow["Beschreibung"] = CurLastData.Inhalt;
            CurDataTable.Rows.Add(CurDataRow);
            // LastID is not supplied, so its value comes from the database; the three parameters
            // bind by position to ModulIndex, PositionName and Beschreibung.
            var com = new OleDb.OleDbCommand("INSERT INTO Tab_LastZusammenstellung (ModulIndex, PositionName, Beschreibung) VALUES (?, ?, ?);", ConProgrDB);
            com.Parameters.AddWithValue("@ModulIndex", CurLastData.ModulIndex);
            com.Parameters.AddWithValue("@PositionName", CurLastData.PostionName);
            com.Parameters.AddWithValue("@Inhalt", CurLastData.Inhalt);
            try
            {
                com.ExecuteNonQuery();
            }
            finally
            {
                ConProgrDB.Close();
            }
        }

        /// <summary>
        /// Updates the management row of one position from CurPosProperties; no row is inserted
        /// when the position name is not found.
        /// </summary>
        public void set_DataIntoProjektverwaltung(PrivatePositionDataSet CurProjData)
        {
            // Schreiben von Eigenschaften in die Tabelle Tab_Projekteigenschaften
            string UpdStr;

            // Selektieren der Projektverwaltungstabelle
            string SelStr = "SELECT * FROM Tab_ProjektVerwaltung;";
            var cmd = new OleDb.OleDbDataAdapter(SelStr, ConProjectDB);

            // Die Projektverwaltungstabelle
            UpdStr = "UPDATE Tab_ProjektVerwaltung SET ModulIndex=?, PosBeschreibung=?" + 
                     ", StatusBerechnung=" + Conversions.ToString(CurProjData.CurPosProperties.StatusBerechnung) + ", StatusNachweis=" + Conversions.ToString(CurProjData.CurPosProperties.StatusNachweis) + 
                     ", ErgebnisText=? WHERE PositionName=?;";
            // StatusBerechnung and StatusNachweis are written into the SQL text as literals, so
            // only four ? markers remain, and the parameters below must stay in the order
            // ModulIndex, PosBeschreibung, ErgebnisText, PositionName to match them.
            var com = new OleDb.OleDbCommand(UpdStr, ConProjectDB);
            com.Parameters.AddWithValue("@ModulIndex", CurProjData.CurPosProperties.ModulIndex ?? "");
            com.Parameters.AddWithValue("@PosBeschreibung", CurProjData.CurPosProperties.Description ?? "");
            com.Parameters.AddWithValue("@ErgebnisText", CurProjData.CurPosProperties.ErgebnisText ?? "");
            com.Parameters.AddWithValue("@PositionName", CurProjData.CurPosProperties.PositionName ?? "");
            ConProjectDB.Open();
            try
            {
                com.ExecuteNonQuery();
            }
            finally
            {
                ConProjectDB.Close();
            }
        }

        public void set_DataIntoPositionen(PrivatePositionDataSet CurProjData)
        {
            // Schreiben Daten in dir Tabelle positionen

            string UpdStr;
            // Werte collects the values in the same order as the ? markers are appended to UpdStr,
            // because the parameters are bound by position.
            var Werte = new System.Collections.Generic.List<string>();

            string SelStr = "SELECT * FROM Tab_PosDaten;";
            var cmd = new OleDb.OleDbDataAdapter(SelStr, ConProjectDB);

            // Die PosDaten-Tabelle
            UpdStr = "UPDATE Tab_PosDaten SET ";

            // T10
            for (int index = 1, loopTo = CurProjData.T10.GetUpperBound(0); index <= loopTo; index++)
            {
                // Element 0 of each array is skipped. Index n writes the two-digit column, so
                // index 3 gives [T10-03] and index 12 gives [T10-12]. The number of columns
                // follows the array's upper bound, so the table needs a matching column for every
                // index.
                UpdStr = UpdStr + "[T10-" + string.Format("{0:00}", index) + "]=?, ";
                Werte.Add(CurProjData.T10[index]);
            }

            // T50
            for (int index = 1, loopTo1 = CurProjData.T50.GetUpperBound(0); index <= loopTo1; index++)
            {
                UpdStr = UpdStr + "[T50-" + string.Format("{0:00}", index) + "]=?, ";
                Werte.Add(CurProjData.T50[index]);
            }

            // MEMO
            for (int index = 1, loopTo2 = CurProjData.MEMO.GetUpperBound(0) - 1; index <= loopTo2; index++)
            {
                // The MEMO loop stops one short of the upper bound so that the last column can be
                // appended below without a trailing comma, which would otherwise leave an invalid
                // SET list before WHERE.
                UpdStr = UpdStr + "[MEM-" + string.Format("{0:00}", index) + "]=?, ";
                Werte.Add(CurProjData.MEMO[index]);
            }
            // With upper bounds T10 = 2, T50 = 1 and MEMO = 2, the finished text is "UPDATE
            // Tab_PosDaten SET [T10-01]=?, [T10-02]=?, [T50-01]=?, [MEM-01]=?, [MEM-02]=? WHERE
            // PositionName=?;" and Werte holds six values in that order.
            UpdStr = UpdStr + "[MEM-" + string.Format("{0:00}", CurProjData.MEMO.GetUpperBound(0)) + "]=? ";
            Werte.Add(CurProjData.MEMO[CurProjData.MEMO.GetUpperBound(0)]);
            UpdStr = UpdStr + "WHERE PositionName=?;";
            Werte.Add(CurProjData.CurPosProperties.PositionName);
            var com = new OleDb.OleDbCommand(UpdStr, ConProjectDB);
            foreach (string Wert in Werte)
                com.Parameters.AddWithValue("@p" + com.Parameters.Count, Wert ?? "");
            ConProjectDB.Open();
            try
            {
                com.ExecuteNonQuery();
            }
            finally
            {
                ConProjectDB.Close();
            }
        }

        /// <summary>
        /// Rewrites ModulIndex, PositionName and Beschreibung of the row identified by LastID, on
        /// whichever connection the caller passes in. LastID is placed into the SQL text, while the
        /// other three values are positional parameters.
        /// </summary>
        public void change_PosNameInLastzusammenstellung(PrivateLastzusammenstellungProperties CurLastData, OleDb.OleDbConnection ConDB)
        {
            string UpdStr;

            string SelStr = "SELECT * FROM Tab_LastZusammenstellung;";
            var cmd = new OleDb.OleDbDataAdapter(SelStr, ConDB);

            UpdStr = "UPDATE Tab_LastZusammenstellung SET ModulIndex=?, PositionName=?, Beschreibung=? WHERE LastID=" + Conversions.ToString(CurLastData.LastID) + ";";
            var com = new OleDb.OleDbCommand(UpdStr, ConDB);
            com.Parameters.AddWithValue("@ModulIndex", CurLastData.ModulIndex ?? "");
            com.Parameters.AddWithValue("@PositionName", CurLastData.PostionName ?? "");
            com.Parameters.AddWithValue("@Inhalt", CurLastData.Inhalt ?? "");
            ConDB.Open();
            try
            {
                com.ExecuteNonQuery();
            }
            finally
            {
                ConDB.Close();
            }
        }

        // Entfernen des Projektdateinamens aus der Projektliste (Flag _Project entfernen)

        public void ProjektFlagEntfernen()
        {
            // Clears the flag on every flagged row of the project list, whatever project it
            // belongs to.
            var com = new OleDb.OleDbCommand("UPDATE Tab_ProjektListe SET Flag=False WHERE Flag=True;", ConProgrDB);
            ConProgrDB.Open();
            try
            {
                com.ExecuteNonQuery();
            }
            finally
            {
                ConProgrDB.Close();
            }
        }

        // Setzen des Projektdateinamens in die Projektliste (Flag _Project setzen)

        public void ProjektFlagSetzen(string ProjName)
        {
            // The current project enters the list first, so that its row can carry the flag.
            set_DataIntoProjektListe();
            // The row written just before uses CurProject.ProjectName, while this update flags
            // rows matching ProjName, so if the two differ the new row stays unflagged.
            var com = new OleDb.OleDbCommand("UPDATE Tab_ProjektListe SET Flag=True WHERE ProjektName=?;", ConProgrDB);
            com.Parameters.AddWithValue("@ProjektName", ProjName ?? "");
            ConProgrDB.Open();
            try
            {
                com.ExecuteNonQuery();
            }
            finally
            {
                ConProgrDB.Close();
            }
        }

        // Overload-Deklarationen von set_DataIntoProjektListe

        // Setzen der Projektliste aus den globalen Variablen

        public void set_DataIntoProjektListe()
        {
            // One row per project name; ProjektVerzeichnis holds the full path of the project file.
            var com = new OleDb.OleDbCommand("DELETE FROM Tab_ProjektListe WHERE ProjektName=?;", ConProgrDB);
            com.Parameters.AddWithValue("@ProjektName", CurProject.ProjectName ?? "");
            ConProgrDB.Open();
            try
            {
                // The delete and the insert run on one open connection. Deleting first is what
                // keeps the single row when this runs again for the same project. The inserted row
                // sets only the name and the path.
                com.ExecuteNonQuery();
                com = new OleDb.OleDbCommand("INSERT INTO Tab_ProjektListe (ProjektName, ProjektVerzeichnis) VALUES (?, ?);", ConProgrDB);
                com.Parameters.AddWithValue("@ProjektName", CurProject.ProjectName ?? "");
                com.Parameters.AddWithValue("@ProjektVerzeichnis", CurProject.FileName ?? "");
                com.ExecuteNonQuery();
            }
            finally
            {
                ConProgrDB.Close();
            }
        }

        // Positionsdaten ändern
        public void change_PositionNameInProjektverwaltung(string OldPosName, string NewPositionName, string NewPositionBeschreibung)
        {
            string UpdStr;

            // Selektieren der Projektverwaltungstabelle
            string SelStr = "SELECT * FROM Tab_ProjektVerwaltung;";
            var cmd = new OleDb.OleDbDataAdapter(SelStr, ConProjectDB);

            // Die Projektverwaltungstabelle
            UpdStr = "UPDATE Tab_ProjektVerwaltung SET PositionName=?, PosBeschreibung=? WHERE PositionName=?;";
            // Every row named OldPosName receives the new name and description. The parameters
            // bind in the order new name, description, old name, matching the three ? markers.
            // Only Tab_ProjektVerwaltung is touched; change_PositionNameInPositionen renames the
            // matching rows in Tab_PosDaten.
            var com = new OleDb.OleDbCommand(UpdStr, ConProjectDB);
            com.Parameters.AddWithValue("@PositionName", NewPositionName ?? "");
            com.Parameters.AddWithValue("@PosBeschreibung", NewPositionBeschreibung ?? "");
            com.Parameters.AddWithValue("@OldPosName", OldPosName ?? "");
            ConProjectDB.Open();
            try
            {
                com.ExecuteNonQuery();
            }
            finally
            {
                ConProjectDB.Close();
            }
        }

        public void change_PositionNameInPositionen(string OldPosName, string NewPositionName)
        {
            string UpdStr;

            string SelStr = "SELECT * FROM Tab_PosDaten;";
            var cmd = new OleDb.OleDbDataAdapter(SelStr, ConProjectDB);

            // Renames every Tab_PosDaten row with OldPosName; if NewPositionName already exists,
            // both groups of rows then share one name.
            UpdStr = "UPDATE Tab_PosDaten SET PositionName=? WHERE PositionName=?;";
            var com = new OleDb.OleDbCommand(UpdStr, ConProjectDB);
            com.Parameters.AddWithValue("@PositionName", NewPositionName ?? "");
            com.Parameters.AddWithValue("@OldPosName", OldPosName ?? "");
            ConProjectDB.Open();
            try
            {
                com.ExecuteNonQuery();
            }
            finally
            {
                ConProjectDB.Close();
            }
        }

        // Hilfsfunktionen
        public string get_TextByTextID(string TextID, string LandesKennungInput)
        {
            DataTable CurDataTable;
            string SelStr;

            // LandesKennungInput is inserted as the column name, so it must name a column of
            // Tab_Language; only TextID is passed as a parameter.
            SelStr = "SELECT " + LandesKennungInput + " FROM Tab_Language WHERE TextIndex=?;";
            CurDataTable = getDataTableFromDB(SelStr, ConProgrDB, TextID);
            // A TextID with no row leaves the table empty and Rows[0] throws; a row whose language
            // column is NULL yields an empty string.
            if (Information.IsDBNull(CurDataTable.Rows[0][LandesKennungInput]))
            {
                return "";
            }
            else
            {
                return Conversions.ToString(CurDataTable.Rows[0][LandesKennungInput]);
            }
        }

        /// <summary>
        /// Same lookup as get_TextByTextID, reading the column named by the output language code
        /// instead.
        /// </summary>
        public string get_TextByTextID_Output(string TextID, string LandesKennungOutput)
        {
            DataTable CurDataTable;
            string SelStr;

            SelStr = "SELECT " + LandesKennungOutput + " FROM Tab_Language WHERE TextIndex=?;";
            CurDataTable = getDataTableFromDB(SelStr, ConProgrDB, TextID);
            if (Information.IsDBNull(CurDataTable.Rows[0][LandesKennungOutput]))
            {
                return "";
            }
            else
            {
                return Conversions.ToString(CurDataTable.Rows[0][LandesKennungOutput]);
            }
        }

        // Settings-Methoden

        public void change_Distributor(string Tab_Distributor, string ID)
        {
            // Tab_Distributor is inserted as the table name in both statements. Both run on one
            // open connection: first every active row is cleared, then the rows with the given
            // LandesID are set active, so after a successful call only those rows are active.
            string UpdStr = "UPDATE " + Tab_Distributor + " SET Aktiv = False WHERE Aktiv = True;";
            var CurCOM = new OleDb.OleDbCommand(UpdStr, ConProgrDB);
            ConProgrDB.Open();
            try
            {
                CurCOM.ExecuteNonQuery();
                UpdStr = "UPDATE " + Tab_Distributor + " SET Aktiv = True WHERE LandesID=?;";
                CurCOM = new OleDb.OleDbCommand(UpdStr, ConProgrDB);
                CurCOM.Parameters.AddWithValue("@LandesID", ID ?? "");
                CurCOM.ExecuteNonQuery();
            }
            finally
            {
                ConProgrDB.Close();
            }
        }

        // neue Methoden für Versionen nach Konzept

        // Zugriff auf eine Tabelle der Datenbank
        public static DataTable getDataTableFromDB(string SelStr, OleDb.OleDbConnection DB_Con)
        {
            // The DataSet and adapter are local, so the returned table is detached from the
            // database. Fill creates the table named CurTable even when the query returns no rows,
            // which gives a table with zero rows. The connection is opened before Fill and closed
            // after it, so it must be closed on entry.
            var CurOleAdap = new OleDb.OleDbDataAdapter();
            var CurDataSet = new DataSet();
            var CurCmd = new OleDb.OleDbCommand(SelStr);
            CurCmd.Connection = DB_Con;
            CurOleAdap.SelectCommand = CurCmd;
            DB_Con.Open();
            CurOleAdap.Fill(CurDataSet, "CurTable");
            DataTable CurDataTable = CurDataSet.Tables["CurTable"];
            DB_Con.Close();
            return CurDataTable;
        }

        // Zugriff auf eine Tabelle der Datenbank mit einem Abfrageparameter
        private static DataTable getDataTableFromDB(string SelStr, OleDb.OleDbConnection DB_Con, string Wert)
        {
            var CurOleAdap = new OleDb.OleDbDataAdapter();
            var CurDataSet = new DataSet();
            var CurCmd = new OleDb.OleDbCommand(SelStr);
            CurCmd.Connection = DB_Con;
            // Binds Wert to the single ? marker that SelStr must contain; a null Wert is sent as
            // an empty string.
            CurCmd.Parameters.AddWithValue("@Wert", Wert ?? "");
            CurOleAdap.SelectCommand = CurCmd;
            DB_Con.Open();
            CurOleAdap.Fill(CurDataSet, "CurTable");
            DataTable CurDataTable = CurDataSet.Tables["CurTable"];
            DB_Con.Close();
            return CurDataTable;
        }

        // Hinzufügen einer Tabellenzeile
        public static void AddTableRow(string KeyColumnName, string NewKeyEntry, string TableName, OleDb.OleDbConnection DB_Con)
        {
            var CurOleAdap = new OleDb.OleDbDataAdapter("SELECT * FROM " + TableName + ";", DB_Con);
            var CurDataSet = new DataSet();
            var CurCom = default(OleDb.OleDbCommand);
            CurCom = new OleDb.OleDbCommand();
            CurCom.Connection = DB_Con;
            // TableName and KeyColumnName are placed into the SQL text, and only the key value is
            // a parameter; the insert sets just that one column.
            CurCom.CommandText = "INSERT INTO " + TableName + " (" + KeyColumnName + ") VALUES (?);";
            CurCom.Parameters.AddWithValue("@NewKeyEntry", NewKeyEntry ?? "");
            DB_Con.Open();
            try
            {
                CurCom.ExecuteNonQuery();
            }
            finally
            {
                DB_Con.Close();
            }
        }

        // Löschen der Tabellenzeile
        public static void DelTableRow(string KeyColumnName, string SelKeyEntry, string TableName, OleDb.OleDbConnection DB_Con)
        {
            var CurOleAdap = new OleDb.OleDbDataAdapter("SELECT * FROM " + TableName + ";", DB_Con);
            var CurDataSet = new DataSet();
            var CurCom = default(OleDb.OleDbCommand);
            CurCom = new OleDb.OleDbCommand();
            CurCom.Connection = DB_Con;
            // Every row whose key column equals SelKeyEntry is removed; if nothing matches,
            // nothing is deleted and no error is raised.
            CurCom.CommandText = "DELETE FROM " + TableName + " WHERE " + KeyColumnName + "=?;";
            CurCom.Parameters.AddWithValue("@SelKeyEntry", SelKeyEntry ?? "");
            DB_Con.Open();
            try
            {
                CurCom.ExecuteNonQuery();
            }
            finally
            {
                DB_Con.Close();
            }
        }
    }
}
