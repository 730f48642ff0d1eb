/*
 * Holds the item module's plain data types: a column descriptor with defaults and its own GUID,
 * small value holders, constant codes, enums nested in wrapper classes, and ScaleValues, which
 * parses a fixed-position scale reply. The types share no state and do not call each other. Only
 * ScaleValues contains logic, and all of it runs in its constructor: the reply string must be
 * passed when the object is created, and its fields have no setters afterwards.
 */
using System;
using System.Collections.Generic;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace Winscale_Items
{
    /// <summary>
    /// Describes one column: its name, type, header, width, binding, visibility and its link and
    /// filter metadata. The flags are chars, and the constructor sets them to 'Y' or 'N'.
    /// </summary>
    public class itemColumnDescription
    {
        private string m_Name;
        private string m_Type;
        private string m_Header;
        private long m_Size;
        private string m_Databind;
        private char m_isVisible;
        private char m_isReadonly;
        private string m_isLinkedWithTable;
        private string m_isLinkedWithColumn;
        private string m_tableName;
        private int m_SortOrder;
        private bool m_checkflag;
        private List<string> m_linkedList;
        private string m_Filtertype;
        private string m_Filtertable;
        private string m_Filtercolumn;
        private char m_IsFilterElement;
        private string m_ID_GUID;

        /// <summary>
        /// Name, Type, Header, DataBind and TableName start as empty strings. The link and filter
        /// strings are never assigned here, so they stay null until a caller sets them.
        /// </summary>
        public itemColumnDescription()
        {
            m_Name = "";
            m_Type = "";
            m_Header = "";
            m_Size = 50;
            m_Databind = "";
            m_isVisible = 'Y';
            m_isReadonly = 'N';
            m_tableName = "";
            m_SortOrder = 0;
            m_checkflag = false;
            m_linkedList = new List<string>();
            m_IsFilterElement = 'N';
            // Each instance gets a fresh GUID. Two descriptors built separately have different IDs
            // unless ID_Guid is overwritten.
            m_ID_GUID = System.Guid.NewGuid().ToString(); // new GUID
        }

        #region "Properties"
        public string Name
        {
            get { return m_Name; }
            set { m_Name = value; }
        }

        public string Type
        {
            get { return m_Type; }
            set { m_Type = value; }
        }

        public string Header
        {
            get { return m_Header; }
            set { m_Header = value; }
        }

        public long Size
        {
            get { return m_Size; }
            set { m_Size = value; }
        }

        public string DataBind
        {
            get { return m_Databind; }
            set { m_Databind = value; }
        }

        public char IsVisible
        {
            get { return m_isVisible; }
            set { m_isVisible = value; }
        }

        public char IsReadonly
        {
            get { return m_isReadonly; }
            set { m_isReadonly = value; }
        }

        public string IsLinkedWithTable
        {
            get { return m_isLinkedWithTable; }
            set { m_isLinkedWithTable = value; }
        }

        public string IsLinkedWithColumn
        {
            get { return m_isLinkedWithColumn; }
            set { m_isLinkedWithColumn = value; }
        }

        public string TableName
        {
            set { m_tableName = value; }
            get { return m_tableName; }
        }

        /// <summary>
        /// The value is exposed as long but stored as int. The checked cast throws
        /// OverflowException for values outside the int range, such as 3000000000.
        /// </summary>
        public long SortOrder
        {
            set { m_SortOrder = checked((int)value); }
            get { return m_SortOrder; }
        }

        /// <summary>
        /// The setter stores the reference as given. Null is accepted and replaces the list the
        /// constructor created, and anyone holding the same list sees later changes to it.
        /// </summary>
        public List<string> LinkedList
        {
            set
            {
                m_linkedList = value;
            }

            get { return m_linkedList; }
        }

        public string FilterType
        {
            set { m_Filtertype = value; }
            get { return m_Filtertype; }
        }

        public string FilterTable
        {
            set { m_Filtertable = value; }
            get { return m_Filtertable; }
        }

        public string FilterColumn
        {
            set { m_Filtercolumn = value; }
            get { return m_Filtercolumn; }
        }

        public char IsFilterElement
        {
            set { m_IsFilterElement = value; }
            get { return m_IsFilterElement; }
        }

        public string ID_Guid
        {
            set { m_ID_GUID = value; }
            get { return m_ID_GUID; }
        }

        #endregion
    }

    public class itemOPCBef_Behaelter
    {
    }

    public class ItemUserType
    {
        private int m_Typ;
        private string m_TypText;
        #region "Properties"

        public int Typ
        {
            get { return m_Typ; }

            set { m_Typ = value; }
        }

        public string TypText
        {
            get { return m_TypText; }

            set { m_TypText = value; }
        }
        #endregion
    }

    /// <summary>
    /// These are compile-time constants, so their values are copied into any code that references
    /// them. Changing a value means rebuilding that code too.
    /// </summary>
    public class ProjectConst
    {

        // Wägevorgänge Status
        public const int M_GEWICHT_FIXIERT = 1;
        public const int M_GEWICHT_REGISTRIERT = 2;
        public const int M_OECHSLE_ENDE = 3;
        public const int M_NEUE_OECHSLEMESSUNG = 4;
        public const int M_MESSUNG_AKTIV = 6;
        public const int M_VORENTSAFTUNG = 7;
        public const int Waage1 = 1;
        public const int Waage2 = 2;


    }

    public class Adressdaten
    {
        #region "Eigenschaften"
        private string m_vorname;
        private string m_nachname;
        private string m_firma;
        private string m_strasse;
        private string m_plz;
        private string m_Stadt;
        #endregion

        #region "Constructor"
        /// <summary>
        /// All address fields start empty rather than null, so reading them before they are set
        /// gives "".
        /// </summary>
        public Adressdaten()
        {
            m_vorname = "";
            m_nachname = "";
            m_firma = "";
            m_strasse = "";
            m_plz = "";
            m_Stadt = "";
        }
        #endregion

        #region "Properties"

        public string Vorname
        {
            get { return m_vorname; }
            set { m_vorname = value; }
        }

        public string Nachname
        {
            get { return m_nachname; }
            set { m_nachname = value; }
        }

        public string Firma
        {
            get { return m_firma; }
            set { m_firma = value; }
        }

        public string Strasse
        {
            get { return m_strasse; }
            set { m_strasse = value; }
        }

        public string PLZ
        {
            get { return m_plz; }
            set { m_plz = value; }
        }

        public string Stadt
        {
            get { return m_Stadt; }
            set { m_Stadt = value; }
        }
        #endregion
    }



    // Classes für Bestimmte Aufzähungen 
    public class DatabaseConnectionState
    {
        /// <summary>
        /// Enums nested in classes are referenced as DatabaseConnectionState.State.Open and so on.
        /// The numeric values are explicit, so stored or compared integers keep their meaning even
        /// if members are reordered.
        /// </summary>
        public enum State
        {
            Closed = 0,
            Open = 1,
            notInitialized = 2
        }
    }

    public class Databasetype
    {
        public enum DataBaseTyp
        {
            Access = 0,
            SQL = 1 // Sprich MSSQL
        }

        public enum ConnectionType
        {
            notConnected = 0,
            isConnected = 1
        }
    }

    public class printOptions
    {
        public enum PrintOptions
        {
            All = 0,
            Selection = 1,
            SingleRow = 2,
            Statistik_Mandant = 3,
            Statistik_Material = 4,
            Statistik_Lagerplatz = 5
        }

    }
    /// <summary>
    /// Reads a fixed-position text reply by 1-based character index, using Strings.Mid. All values
    /// come from the constructor and are exposed only through getters.
    /// </summary>
    public class ScaleValues
    {
        #region "private Variablen"
        private string m_wert;
        private bool m_gueltig;
        private bool m_stillstand;
        private string m_uhrzeit;
        private string m_datum;
        private double m_gewichtswert;
        private string m_AlibiNr;
        #endregion

        #region "Properties"
        public double Gewichtswert
        {
            get { return m_gewichtswert; }
        }

        public string Wert
        {
            get { return m_wert; }
        }

        public bool Gueltig
        {
            get { return m_gueltig; }
        }

        public bool Stillstand
        {
            get { return m_stillstand; }
        }

        public string Uhrzeit
        {
            get { return m_uhrzeit; }
        }

        public string Datum
        {
            get { return m_datum; }
        }

        public string AlibiNr
        {
            get { return m_AlibiNr; }
        }
        #endregion

        // Konstructor
        public ScaleValues(string ScaleString)
        {
            // The weight stays 0 unless the reply reaches a branch that parses the weight field.
            m_gewichtswert = 0d;

            // The comparison is binary and case-sensitive. A reply starting with "err" does not
            // match here and is handled by the branches below.
            if (Operators.CompareString(Strings.Mid(ScaleString, 1, 3), "Err", false) == 0)
            {
                m_wert = "~ --------";
                m_gueltig = false;
                m_stillstand = false;
                m_datum = "";
                m_uhrzeit = "";
            }
            else
            {
                // Gueltig
                if (Operators.CompareString(Strings.Mid(ScaleString, 1, 2), "12", false) != 0)
                {
                    m_gueltig = true;

                    // Stillstand
                    if (Operators.CompareString(Strings.Mid(ScaleString, 3, 1), "0", false) == 0)
                    {
                        m_stillstand = true;
                        m_wert = " " + Strings.Mid(ScaleString, 23, 8) + " kg";
                        m_gewichtswert = Conversion.Val(Strings.Mid(ScaleString, 23, 8));
                        m_datum = Strings.Mid(ScaleString, 5, 8);
                        // AlibiNr is filled only in this branch. On every other path it stays
                        // null.
                        m_AlibiNr = Strings.Mid(ScaleString, 18, 4);
                    }
                    else
                    {
                        // The weight is still read and shown with a "~" prefix, but Gueltig is set
                        // to false. As a result, Gueltig is true only for a standstill reading.
                        m_wert = "~" + Strings.Mid(ScaleString, 23, 8) + " kg";
                        m_gewichtswert = Conversion.Val(Strings.Mid(ScaleString, 23, 8));
                        m_gueltig = false;
                        m_stillstand = false;
                        m_datum = "";
                        m_uhrzeit = "";
                    }
                }
                else
                {
                    // This branch gives the same placeholder and flags as the "Err" reply, so
                    // callers cannot tell the two cases apart.
                    m_wert = "~ --------";
                    m_gueltig = false;
                    m_stillstand = false;
                    m_datum = "";
                    m_uhrzeit = "";
                }
            }
        }
    }
}
