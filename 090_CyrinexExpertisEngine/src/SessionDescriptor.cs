/*
 * Turns the per-user session tables into a serializable descriptor. The constructor first builds a
 * UserPrograms hashtable of Program objects keyed by program id. BuildMenu then walks the menu
 * rows to assemble a UserMenu tree, keeping a program entry only when that program exists in the
 * hashtable. The remaining arguments are copied as they are. UserMenu, UserMenuProgram,
 * UserSpecialProgram and Program are filled from DataRow columns, while Business and
 * EntitySecurity hold values passed to their constructors. SessionInformation carries a session
 * token and culture id, and StringExtensions adds a 32-bit string hash that ignores case and
 * surrounding whitespace.
 */
using System;
using System.Data;
using System.IO;
using System.Collections;
using System.Collections.Generic;

namespace Cyrinex.Expertis.Engine
{
    [Serializable()]
    public class SessionDescriptor
    {
        #region Enumerations
        /// <summary>
        /// Leaves every property at its default, so all reference-typed ones are null.
        /// </summary>
        public SessionDescriptor()
        {
            
        }        

        /// <summary>
        /// UserPrograms, UserMenu, UserSpecialPrograms and UserDatabases are filled only when
        /// userMenu is non-null, so with a null menu table they all stay null even if the other
        /// tables are supplied; the arguments assigned after that block are stored in every case.
        /// </summary>
        public SessionDescriptor(DataTable userMenu
                               , DataTable userSpecialPrograms
                               , DataTable userPrograms
                               , DataTable userDatabases
                               , DataTable enums
                               , MenuAction[] actions
                               , Business[] business
                               , Hashtable security
                               , Hashtable entityProgram
                               , ConnectionInfo connectionInfo
                               , string assemblyFolder)
        {
            if (userMenu != null)
            {
                // UserPrograms must exist before BuildMenu, which looks each program row up in it;
                // a null userPrograms table yields an empty collection, and then every program
                // entry of the menu is dropped.
                this.UserPrograms = new UserPrograms(userPrograms, assemblyFolder);
                this.UserMenu = BuildMenu(userMenu, this.UserPrograms);
                this.FillUserSpecialPrograms(userSpecialPrograms);

                if (userDatabases != null)
                {
                    // One DatabaseInfo per row, in row order.
                    this.UserDatabases = new DatabaseInfo[userDatabases.Rows.Count];

                    for (int i = 0; i < this.UserDatabases.Length; i++)
                    {
                        this.UserDatabases[i] = new DatabaseInfo(userDatabases.Rows[i]);
                    }
                }
            }

            this.Enums = enums;
            this.Actions = actions;
            this.Business = business;
            this.Security = security;
            this.EntityProgram = entityProgram;
            this.ConnectionInfo = connectionInfo;
        }

        /// <summary>
        /// Builds the tree in two passes and returns the menu whose ID is 1 as the root, or null if
        /// no such menu row exists. The ht array is indexed directly by the ID and parent column
        /// values, so these must be ints from 0 to Rows.Count: with 10 rows the array has 11 slots,
        /// and an ID of 11 throws IndexOutOfRangeException.
        /// </summary>
        private UserMenu BuildMenu(DataTable userMenu, UserPrograms userPrograms)
        {  
            UserMenu[] ht = new UserMenu[userMenu.Rows.Count + 1];
            UserMenu parentMenu;
            UserMenu menu;
            Program program;
            
            // First pass, in row order: a parent is found only if its row came earlier; otherwise
            // its slot is still null and the item is attached to nothing.
            foreach (DataRow row in userMenu.Rows)
            {
                parentMenu = null;
                if(!row.IsNull("parent"))
                {
                    // Only non-program rows are stored in ht, so this slot is null when the parent
                    // is a program row or appears later in the table.
                    parentMenu = ht[(int)row["parent"]];                    
                }

                // The Type column is unboxed to MenuItemType, so it must hold an int; Menu, Area,
                // Group and Node are all handled alike and only Program differs.
                if ((MenuItemType)row["Type"] != MenuItemType.Program)
                { 
                    menu = new UserMenu(row);
                    ht[(int)row["ID"]] = menu;
                    
                    if (parentMenu != null)
                    {
                        parentMenu.AddChildMenu(menu, menu.Order);
                    }
                }
                else
                {
                    // row["menuid"] is typed object, so this binds to the Hashtable object indexer
                    // rather than the Guid or string ones; a missing key gives null and the row is
                    // skipped.
                    program = userPrograms[row["menuid"]] as Program;

                    if (program != null && parentMenu != null)
                    {
                        // A separator is added only when the parent already holds at least one
                        // program, so no menu starts with a separator; consecutive separators
                        // after a program are still accepted.
                        if (!program.IsSeparator || (program.IsSeparator && parentMenu.MenuPrograms.Count > 0)) 
                            parentMenu.AddProgram(new UserMenuProgram(row), (int)row["Order"]);
                    }
                }  
            }

            // Second pass, from the last row back to the first: a menu with no programs and no
            // child menus is detached from its parent. Going backwards tests deeper menus before
            // their parents, so a parent left empty by such a removal is removed too, provided
            // children follow their parents in the table.
            for (int i = userMenu.Rows.Count - 1; i >= 0; --i)
            {
                DataRow row = userMenu.Rows[i];
                if ((MenuItemType)row["Type"] != MenuItemType.Program)
                {
                    UserMenu um = ht[(int)row["ID"]];

                    // The root and any other menu without a parent are never removed, even when
                    // empty; um is never a program, as only menu rows were stored.
                    if (um.MenuPrograms.Count == 0 && um.ChildMenu.Count == 0 && !row.IsNull("parent"))
                    {
                        UserMenu parentUm = ht[(int)row["parent"]];
                        // Remove just returns false when um was never attached, for example
                        // because its parent came later in the first pass.
                        parentUm.ChildMenu.Remove(um);
                    }
                }
            }

            // Menu ID 1 is taken as the root of the tree.
            return (ht[1] != null) ? ht[1] : null;
        }

        /// <summary>
        /// A null or empty table leaves UserSpecialPrograms null rather than an empty array.
        /// </summary>
        private void FillUserSpecialPrograms(DataTable data)
        {
            if (data != null && data.Rows.Count > 0)
            {
                this.UserSpecialPrograms = new UserSpecialProgram[data.Rows.Count];
                for (int i = 0; i <= data.Rows.Count - 1; i++)
                {
                    this.UserSpecialPrograms[i] = new UserSpecialProgram(data.Rows[i]);
                }
            }

        }

        /// <summary>
        /// Mirrors the integer values of the menu Type column.
        /// </summary>
        private enum MenuItemType
        {
            Menu = 0,
            Area = 1,
            Group = 2,
            Node = 3,
            Program = 4
        }

        #endregion

        #region Properties
        /// <summary>
        /// The properties up to EntityProgram are set only by the constructor; from ConnectionInfo
        /// on they have public setters and both constructors leave them at their defaults.
        /// </summary>
        public UserMenu UserMenu{ get; private set; }

        public UserSpecialProgram[] UserSpecialPrograms { get; private set; }

        public UserPrograms UserPrograms { get; private set; }

        public DatabaseInfo[] UserDatabases { get; private set; }

        public DataTable Enums { get; private set; }

        public MenuAction[] Actions { get; private set; }

        public Business[] Business { get; private set; }

        public Hashtable Security { get; private set; }

        public Hashtable EntityProgram { get; private set; }

        public ConnectionInfo ConnectionInfo { get; set; }

        public SecurityMode SecurityMode { get; set; }

        public Guid InitialProgramID{ get; set; }

        public bool ViewContextMenu{ get; set; }

        public string LoginActionAssembly { get; set; }

        public string LoginActionClass { get; set; }

        public int SessionIdleTimeout { get; set; }

        public bool AllowChangePwd { get; set; }

        public bool ViewSmallMenuIcon { get; set; }

        public UseReportServiceValue UseReportService { get; set; }

        public ReportExecutionMode ReportExecutionMode { get; set; }

        public bool UseFastData { get; set; }

        public int? FastDataPort { get; set; }

    #endregion
    }

    /// <summary>
    /// One menu node; the order of its child menus and programs is set at insertion by AddChildMenu
    /// and AddProgram from each item's Order.
    /// </summary>
    [Serializable()]
    public class UserMenu
    {
        public List<UserMenu> ChildMenu = new List<UserMenu>();

        public List<UserMenuProgram> MenuPrograms = new List<UserMenuProgram>();
        
        public string Description;

        public int Order;

        public string ImageName;

        public UserMenu()
        {
        }

        /// <summary>
        /// menudesc and order must be non-null, since the casts throw on DBNull; ImageName stays
        /// null when the image column is null.
        /// </summary>
        public UserMenu(DataRow row)
        {
            this.Description = (string)row["menudesc"];
            this.Order = (int)row["order"];
            if (!row.IsNull("image"))
                this.ImageName = (string)row["image"];
        }

        /// <summary>
        /// Order is used as an insert position only while it is smaller than the current count;
        /// otherwise the item is appended. Orders arriving as 2, 0, 1 give [A], then [B, A], then
        /// [B, C, A], which ends sorted, but orders 5 then 1 give [X, Y], because 1 is not below a
        /// count of 1.
        /// </summary>
        public void AddChildMenu(UserMenu menu, int order)
        {
            if (this.ChildMenu.Count > order)
            {
                this.ChildMenu.Insert(order, menu);
                return;
            } 

            this.ChildMenu.Add(menu);
        }

        /// <summary>
        /// Same placement rule as AddChildMenu, applied to the program list.
        /// </summary>
        public void AddProgram(UserMenuProgram program, int order)
        {
            if (this.MenuPrograms.Count > order)
            {
                this.MenuPrograms.Insert(order, program);
                return;
            }

            this.MenuPrograms.Add(program);
        }
    }

    [Serializable()]
    public class UserMenuProgram
    {
        public Guid ProgramID;

        public int Order;

        public UserMenuProgram()
        {
        }

        /// <summary>
        /// menuid must hold a Guid and Order an int, or the unboxing casts throw.
        /// </summary>
        public UserMenuProgram(DataRow row)
        {
            this.ProgramID = (Guid)row["menuid"];
            this.Order = (int)row["Order"];
        }
    }

    [Serializable()]
    public class UserSpecialProgram
    {
        public Guid ProgramID;

        public bool Favorite;

        public bool LastUsed;

        public object UsedDate;

        public UserSpecialProgram()
        {
        }

        /// <summary>
        /// Convert.ToBoolean accepts bool or numeric columns but throws on DBNull; UsedDate keeps
        /// the raw column value, so it can be DBNull.Value.
        /// </summary>
        public UserSpecialProgram(DataRow row)
        {
            this.ProgramID = (Guid)row["IdPrograma"];
            this.Favorite = Convert.ToBoolean(row["Favorite"]);
            this.LastUsed = Convert.ToBoolean(row["LastUsed"]);
            this.UsedDate = row["Fecha"];
        }

        public UserSpecialProgram(System.Runtime.Serialization.SerializationInfo info, System.Runtime.Serialization.StreamingContext context)
        {
        }
    }

    /// <summary>
    /// Hashtable of Program objects keyed by program id, with a typed Guid lookup, a linear lookup
    /// by alias and an Add that skips ids already present.
    /// </summary>
    [Serializable()]
    public class UserPrograms : Hashtable
    {
        #region Constructors

        public UserPrograms()
        {
        }


        /// <summary>
        /// A null table gives an empty collection. When a folder is given and the row names an
        /// assembly, only the file-name part of that value is joined to the folder. The file's UTC
        /// write time is recorded only if the file exists there; otherwise LastWriteTimeUtc stays
        /// null.
        /// </summary>
        public UserPrograms(DataTable data, string assemblyFolder)
        {
            if (data == null)
            {
                return;
            }

            Program program;
            string file;
            
            foreach (DataRow row in data.Rows)
            {
                program = new Program(row);

                file = null;
                if (assemblyFolder != null && !row.IsNull("Assembly"))
                {
                    file = Path.Combine(assemblyFolder, Path.GetFileName((string)row["Assembly"]));
                    if (File.Exists(file))
                    {
                        program.LastWriteTimeUtc = File.GetLastWriteTimeUtc(file);
                    }
                }

                // Hashtable.Add throws ArgumentException on a repeated IDPRograma value, so the
                // table must not contain duplicate ids.
                this.Add(row["IDPRograma"], program);
            }
        }

        /// <summary>
        /// Hashtable implements ISerializable, so deserialization goes through this constructor to
        /// restore the entries.
        /// </summary>
        public UserPrograms(System.Runtime.Serialization.SerializationInfo info, System.Runtime.Serialization.StreamingContext context):base(info, context)
        {
        }
        #endregion

        public Program this[Guid programId]
        {
            // A missing id yields null, since the Hashtable indexer returns null and the cast
            // keeps it.
            get { return (Program)base[programId]; }
        }

        public Program this[string aliasToFind]
        {
            get
            {
                if (aliasToFind != null)
                {
                    // Returns the first program whose Alias matches ignoring case under invariant
                    // rules; Hashtable enumeration order is undefined, so with two equal aliases
                    // either may come back.
                    foreach (Program item in base.Values)
                    {
                        if (aliasToFind.Equals(item.Alias, StringComparison.InvariantCultureIgnoreCase))
                        {
                            return item;
                        }
                    }
                }
                return null;
            }
        }
          
        /// <summary>
        /// Unlike the inherited Add(key, value), an id already present is kept and the new object
        /// is silently dropped.
        /// </summary>
        public void Add(Program value)
        {
            if (!base.Contains(value.ProgramID))
            {
                base.Add(value.ProgramID, value);
            }
        }
    }

    [Serializable()]
    public class Program
    {
        #region Constructors

        public Program()
        {
        }

        /// <summary>
        /// BuildMenu relies on this to keep separators from opening a menu.
        /// </summary>
        public bool IsSeparator
        {
            get
            {
                return this.ProgramID.Equals(Global.SEPARATOR_ID);
            }
        }

        public Program(DataRow row)
        {
            this.ProgramID = (Guid)row["IdPrograma"];
            // Appending String.Empty turns a DBNull caption into an empty string, since DBNull
            // converts to an empty string.
            this.Caption = row["Caption"] + String.Empty;
            this.FormCaption = row["FormCaption"] + String.Empty;
            // Tipo is unboxed to ProgramType, so its boxed type must match the enum's underlying
            // type.
            this.Type = (ProgramType)row["Tipo"];

            if (!row.IsNull("Imagen"))
                this.Icon = (string)row["Imagen"];

            if (!row.IsNull("Assembly"))
                this.Assembly = (string)row["Assembly"];

            if (!row.IsNull("Class"))
                this.FullName = (string)row["Class"];

            if (!row.IsNull("Alias"))
                this.Alias = (string)row["Alias"];

            if (!row.IsNull("Url"))
                this.Url = (string)row["Url"];
            
            if (!row.IsNull("Domain"))
                this.Domain = (string)row["Domain"];

        }
        #endregion

        public Guid ProgramID;

        public string Caption;

        public string FormCaption;
        
        public string Icon;

        public string Assembly;

        /// <summary>
        /// Acceso a los Datos, NameSpace + Type
        /// </summary>
        public string FullName;

        public string Alias;

        /// <summary>
        /// Null unless the UserPrograms constructor found the assembly file.
        /// </summary>
        public DateTime? LastWriteTimeUtc;

        public ProgramType Type;

        public string Url;

        public string Domain;
    }

    [Serializable()]
    public class MenuAction
    {
        public MenuAction()
        {
            
        }

        public MenuAction(DataRow row)
        {
            
        }
    }

    [Serializable()]
    public class Business
    {
        #region Campos estáticos

        private string m_Assembly;

        private DateTime m_LastWriteTimeUtc;

        #endregion

        #region Constructor

        public Business()
        {
        }

        public Business(string assemblyName, DateTime assemblyLastWriteTimeUtc)
        {
            m_Assembly = assemblyName;
            m_LastWriteTimeUtc = assemblyLastWriteTimeUtc;
        }

        #endregion

        #region Propiedades

        public string Assembly
        {
            get
            {
                return m_Assembly;
            }
            set
            {
                m_Assembly = value;
            }
        }

        public DateTime LastWriteTimeUtc
        {
            get
            {
                return m_LastWriteTimeUtc;
            }
            set
            {
                m_LastWriteTimeUtc = value;
            }
        }

        #endregion
    }

    [Serializable()]
    public class EntitySecurity
    {
        public EntityRestriction Restriction;

        /// <summary>
        /// Field names are matched ignoring case under the current culture.
        /// </summary>
        public Hashtable FieldSecurity = new Hashtable(StringComparer.CurrentCultureIgnoreCase);

        #region Constructors

        public EntitySecurity()
        {
        }


        public EntitySecurity(EntityRestriction restriction)
        {
            Restriction = restriction;
        }
        #endregion
    }

    /// <summary>
    /// Implementing ILogicalThreadAffinative lets an instance placed in the call context flow with
    /// remoting calls; token and culture id cannot change after construction.
    /// </summary>
    [Serializable()]
    public class SessionInformation :System.Runtime.Remoting.Messaging.ILogicalThreadAffinative
    {
        public const string SessionSlot = "SessionInformation";

        #region Private Members

        // Token identificativo de la sesión en el SessionServer remoto
        private readonly Guid m_token;
        private readonly int m_cultureId;
        #endregion

        #region Properties

        /// <summary>
        /// Token que identifica la sesión en el SessionServer remoto
        /// </summary>
        public Guid Token
        {
            get
            {
                return m_token;
            }
     
        }
        #endregion

        /// <summary>
        /// cultureId is 0 when omitted.
        /// </summary>
        public SessionInformation(Guid token, int cultureId=0)
        {
            this.m_token = token;
            this.m_cultureId = cultureId;
        }

        public int CultureId
        {
            get
            {
                return m_cultureId;
            }
        } 
    }

    public unsafe static class StringExtensions
    {

        /// <summary>
        /// Resumen de algoritmos hash para cadenas.
        ///
        /// There are many different algorithms for hashing strings. Some of the best performing 
        /// are Bernstein’s hash:
        /// c++
        /// h = 5381;
        /// for each character c
        /// h = ((h << 5) + h) ^ c
        /// and SDBM:
        ///
        /// c++
        /// h = 0;
        /// for each character c
        /// h = c + (h << 6) + (h << 16) - h;
        /// In practice, these are some of the fastest string hashing methods with low collision rates.
        ///
        /// However researchers have had much better performance now that they are making usage of larger 
        /// word sizes. We can adjust Bernstein’s to take advantage of the full 64-bit word on x86_64:
        ///
        /// c++
        /// h0 = h1 = 5381;
        /// for each character pair c0 and c1
        /// h0 = (h0 << 5) + h0 ^ c0;
        /// h1 = (h1 << 5) + h1 ^ c1;
        /// return h0 + h1 * 1566083941;
        /// CityHash and MurmurHash take this even further, making much better use of bit mixing and word sizes that can exploit special SSE instructions to perform much faster than Bernstein’s.
        /// </summary>

        public static int GetHashCode32(this string s)
        {
            // Trimming and upper-casing first makes " abc" and "ABC" hash alike; ToUpper uses the
            // current culture, and a null string throws here.
            s = s.Trim().ToUpper();
                   
            fixed (char* str = s)
            {
                char* chPtr = str;               
                var hash1 = unchecked((int)0x15051505);
                var hash2 = hash1;
               
                // The pinned chars are read as 32-bit ints, two chars per int, so each loop step
                // consumes up to four chars: the first pair goes into hash1 and the second into
                // hash2.
                var ints = (int*)chPtr;
                var len = s.Length;
                // An empty or whitespace-only string skips the loop, so all such strings get the
                // same value derived from the seed alone.
                while (len > 0)
                {
                    hash1 = ((hash1 << 5) + hash1 + (hash1 >> 27)) ^ *ints;
                    // With a length of 5, the first step reads chars 0 to 3 and leaves len at 1;
                    // the second step mixes char 4 together with the string's terminating null
                    // char into hash1 and stops here. A length of 3 likewise pairs char 2 with the
                    // terminator in hash2.
                    if (len <= 2) { break; }
                    hash2 = ((hash2 << 5) + hash2 + (hash2 >> 27)) ^ *(ints + 1);
                    ints += 2;
                    len -= 4;
                }
                // The two halves are combined with the multiplier named in the summary above.
                return hash1 + (hash2 * 1566083941);
            }
        }
    }
}
