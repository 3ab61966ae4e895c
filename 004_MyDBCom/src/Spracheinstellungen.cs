/*
 * Loads and stores the input and output language settings kept in Tab_ProgrammParameter, through
 * the ConProgrDB connection of the DBCommands instance passed to the constructor. Each direction
 * uses two parameter rows: one holds the language code, kept in LandesKennungInput or
 * LandesKennungOutput, and one holds the index of the menu item that shows that language. The read
 * methods set the code property and return the index row, which the menu overloads use to check
 * the matching item. The write methods store the current code property and then the index of the
 * first checked menu item. ConProgrDB must exist and be closed whenever these methods run.
 */
using System;
using System.Data;
using System.Windows.Forms;
using Microsoft.VisualBasic.CompilerServices;

namespace MyDBCom
{

    public class Spracheinstellungen
    {

        // ApplikationsVariablen
        private string _landesKennungInput;

        private string _landesKennungOutput;
        private DBCommands _DBCom;

        // Zugriffsmethoden für Applikationsvariablen

        // Properties im Tabellen Tab_Programmparamter
        public string LandesKennungInput
        {
            get
            {
                return _landesKennungInput;
            }

            set
            {
                _landesKennungInput = value;
            }
        }

        public string LandesKennungOutput
        {
            get
            {
                return _landesKennungOutput;
            }

            set
            {
                _landesKennungOutput = value;
            }
        }

        // Properties zum Datenbankzugriff
        public DBCommands DBCom
        {
            get
            {
                return _DBCom;
            }

            set
            {
                _DBCom = value;
            }
        }

        /// <summary>
        /// Only the reference is stored, and DBCom.ConProgrDB is read on each call, so that
        /// connection may be created after construction as long as it exists before the first read
        /// or write.
        /// </summary>
        public Spracheinstellungen(DBCommands DBCom)
        {
            this.DBCom = DBCom;
        }

        public void SpracheinstellungenLesenKennungFuerEingabe(Menu.MenuItemCollection MenuItemsVar)
        {
            DataTable CurDataTable = SpracheinstellungenLesenKennungFuerEingabe();

            foreach (MenuItem CurMI in MenuItemsVar)
            {
                // The stored index is converted for each item. The item whose Index equals it is
                // checked and all others are unchecked, so no item stays checked when nothing
                // matches. A missing parameter row makes Rows[0] throw, and a non-numeric value
                // makes the conversion throw.
                if (CurMI.Index == Conversions.ToInteger(CurDataTable.Rows[0]["Wert"]))
                {
                    CurMI.Checked = true;
                }
                else
                {
                    CurMI.Checked = false;
                }
            }
        }

        public DataTable SpracheinstellungenLesenKennungFuerEingabe()
        {
            DataTable CurDataTable;
            string SelStr;

            // The first query only fills LandesKennungInput. The returned table comes from the
            // second query, so callers read the menu index from its Wert column.
            SelStr = "SELECT Parameter, Wert FROM Tab_ProgrammParameter WHERE Parameter='SpracheEingabe';";
            CurDataTable = DBCommands.getDataTableFromDB(SelStr, DBCom.ConProgrDB);
            LandesKennungInput = Conversions.ToString(CurDataTable.Rows[0]["Wert"]);
            SelStr = "SELECT Parameter, Wert FROM Tab_ProgrammParameter WHERE Parameter='SpracheEingabeID';";
            CurDataTable = DBCommands.getDataTableFromDB(SelStr, DBCom.ConProgrDB);
            return CurDataTable;
        }

        public void SpracheinstellungenLesenKennungFuerAusgabe(Menu.MenuItemCollection MenuItemsVar)
        {
            // Mirrors the input version, using the SpracheAusgabe parameter rows and
            // LandesKennungOutput.
            DataTable CurDataTable = SpracheinstellungenLesenKennungFuerAusgabe();

            foreach (MenuItem CurMI in MenuItemsVar)
            {
                if (CurMI.Index == Conversions.ToInteger(CurDataTable.Rows[0]["Wert"]))
                {
                    CurMI.Checked = true;
                }
                else
                {
                    CurMI.Checked = false;
                }
            }
        }

        public DataTable SpracheinstellungenLesenKennungFuerAusgabe()
        {
            DataTable CurDataTable;
            string SelStr;

            SelStr = "SELECT Parameter, Wert FROM Tab_ProgrammParameter WHERE Parameter='SpracheAusgabe';";
            CurDataTable = DBCommands.getDataTableFromDB(SelStr, DBCom.ConProgrDB);
            LandesKennungOutput = Conversions.ToString(CurDataTable.Rows[0]["Wert"]);
            SelStr = "SELECT Parameter, Wert FROM Tab_ProgrammParameter WHERE Parameter='SpracheAusgabeID';";
            CurDataTable = DBCommands.getDataTableFromDB(SelStr, DBCom.ConProgrDB);
            return CurDataTable;
        }

        /// <summary>
        /// LandesKennungInput must already hold the new code, since it is written as it is; the
        /// menu index follows in a separate statement.
        /// </summary>
        public void SpracheinstellungenSchreibenKennungFuerEingabe(Menu.MenuItemCollection MenuItemsVar)
        {
            int int_Eingabe = default;
            string UpdStr;

            UpdStr = "UPDATE Tab_ProgrammParameter SET Wert=? WHERE Parameter='SpracheEingabe';";
            var cmd = new OleDb.OleDbCommand(UpdStr, DBCom.ConProgrDB);
            cmd.Parameters.AddWithValue("@Wert", LandesKennungInput ?? "");
            // The connection is opened and closed around each statement.
            DBCom.ConProgrDB.Open();
            try
            {
                cmd.ExecuteNonQuery();
            }
            finally
            {
                DBCom.ConProgrDB.Close();
            }

            // Only the first checked item counts, and with none checked the value 0 is stored.
            // Because Index counts from zero, checking the third item stores "2".
            foreach (MenuItem CurMI in MenuItemsVar)
            {
                if (CurMI.Checked)
                {
                    int_Eingabe = CurMI.Index;
                    break;
                }
            }
            // The index goes into the SQL text as a quoted string, which is the text form that the
            // read side converts back with ToInteger.
            UpdStr = "UPDATE Tab_ProgrammParameter SET Wert='" + Convert.ToString(int_Eingabe) + "' WHERE Parameter='SpracheEingabeID';";
            var com = new OleDb.OleDbCommand(UpdStr, DBCom.ConProgrDB);
            DBCom.ConProgrDB.Open();
            try
            {
                com.ExecuteNonQuery();
            }
            finally
            {
                DBCom.ConProgrDB.Close();
            }
        }

        /// <summary>
        /// Same two-step write as the input version, using LandesKennungOutput and the
        /// SpracheAusgabe rows.
        /// </summary>
        public void SpracheinstellungenSchreibenKennungFuerAusgabe(Menu.MenuItemCollection MenuItemsVar)
        {
            int int_Ausgabe = default;
            string UpdStr;

            UpdStr = "UPDATE Tab_ProgrammParameter SET Wert=? WHERE Parameter='SpracheAusgabe';";
            var cmd = new OleDb.OleDbCommand(UpdStr, DBCom.ConProgrDB);
            cmd.Parameters.AddWithValue("@Wert", LandesKennungOutput ?? "");
            DBCom.ConProgrDB.Open();
            try
            {
                cmd.ExecuteNonQuery();
            }
            finally
            {
                DBCom.ConProgrDB.Close();
            }

            foreach (MenuItem CurMI in MenuItemsVar)
            {
                if (CurMI.Checked)
                {
                    int_Ausgabe = CurMI.Index;
                    break;
                }
            }
            UpdStr = "UPDATE Tab_ProgrammParameter SET Wert='" + Convert.ToString(int_Ausgabe) + "' WHERE Parameter='SpracheAusgabeID';";
            var com = new OleDb.OleDbCommand(UpdStr, DBCom.ConProgrDB);
            DBCom.ConProgrDB.Open();
            try
            {
                com.ExecuteNonQuery();
            }
            finally
            {
                DBCom.ConProgrDB.Close();
            }
        }

    }
}
