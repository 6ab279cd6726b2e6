#region Usings
using System;
#endregion

namespace Cyrinex.Expertis.Engine
{
    #region FilterType
    /// <summary>
    /// Tipo de valor para comparación.
    /// </summary>
    public enum FilterType
    {
        /// <summary>
        /// Explicit values 0 to 4.
        /// </summary>
        Numeric = 0, DateTime = 1, Boolean = 2, String = 3,
        Guid = 4,
        // The callers also call text filters Text.
        Text = String,
        // ... and date filters Date.
        Date = DateTime,
        // ... and the search controls DateType (NoLike for a date range), StringType, Numerica and SiNo.
        DateType = DateTime, NoLike = DateTime, StringType = String, Numerica = Numeric, SiNo = Boolean,
        // ... and the screens Number, Integer, Bool and DateOnly.
        Number = Numeric, Integer = Numeric, Bool = Boolean, DateOnly = DateTime,
        // ... and the purchase processes CaseSensitive for a list compared as exact text.
        CaseSensitive = String,
        // ... and the fixed assets' mass change query AdvanceFilter for an advanced search's code.
        AdvanceFilter = String,
        // ... and the accounting processes NumberList for a list of numbers, and Automatic for a
        // value whose type the filter takes from the value itself (as Add(field, operator, value)).
        NumberList = Numeric,
        Automatic = 5,
        // ... and the documents query (033 CIDocumentos) Auto for the same.
        Auto = Automatic,
        // ... and the purchase order's documents (046) External for a list of item codes as text.
        External = String,
        // ... and the item price updates StartByString for a text code.
        StartByString = String,
        // ... and the projects ArrayString for a list of line ids given as an array.
        ArrayString = Numeric,
        // ... and the customer risk history's Like for a text value.
        Like = String,
        // ... and the online questions' consultation DateInterval for a bound of a date range.
        DateInterval = DateTime,
        // ... and the stock price update's BooleanExact for a yes/no column compared as it is.
        BooleanExact = Boolean,
        // The maintenance queries' names (041): a value typed by its own type (Formatted), a text (NotFormatted, Manual).
        Formatted = Automatic, NotFormatted = String, Manual = String,
        // ... and the VAT books' General for a value typed by its own type (a date bound).
        General = Automatic,
        // ... and the till's cash count (019) DontCare for a value typed by its own type.
        DontCare = Automatic,
        // ... and the wine cost queries (005) None for a value typed by its own type.
        None = Automatic,
        // ... and the stay cost history (005) Literal for a text code, Autosearch for a value typed by its own type.
        Literal = String, Autosearch = Automatic,
        // ... and the till's (019) unmarking of the records it marked, by number (All).
        All = Numeric,
        // ... and the quality queries' name for a date (011).
        Data = DateTime,
        // ... and the sales delivery notes' pending expenses (002) NullText for a text code.
        NullText = String,
        // ... and the sales statistics' (142) state and yes/no filters given as numbers (NoString).
        NoString = Numeric,
        // ... and the SILICIE processes (066) List, InList and In for a list of entry ids (Guid).
        List = Guid, InList = Guid, In = Guid,
        // ... and the files' input VAT update query (034) MustTranslate for a date bound.
        MustTranslate = DateTime
    }
    #endregion
}
