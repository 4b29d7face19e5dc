// Stands in for SQL Server's built-in functions that the program's SQL calls, as SQLite functions.
using System;
using System.Globalization;
using Mono.Data.Sqlite;

namespace SqlServer
{
    static class TSqlFunctions
    {
        // Dates are stored as text in this form, so that they sort and compare as dates.
        const string DateFormat = "yyyy-MM-dd HH:mm:ss";

        static readonly string[] DateFormats =
        {
            "yyyy-MM-dd HH:mm:ss.FFFFFFF", "yyyy-MM-dd HH:mm:ss", "yyyy-MM-dd HH:mm", "yyyy-MM-dd",
            "yyyy-MM-ddTHH:mm:ss.FFFFFFF", "yyyy-MM-ddTHH:mm:ss", "yyyyMMdd", "yyyyMMdd HH:mm:ss",
            "d-M-yyyy", "d-M-yyyy H:mm:ss", "d-M-yyyy H:mm", "d/M/yyyy", "d/M/yyyy H:mm:ss", "d/M/yyyy H:mm",
            "d.M.yyyy", "d.M.yyyy H:mm:ss"
        };

        internal static void Register()
        {
            SqliteFunction.RegisterFunction(typeof(GetDate));
            SqliteFunction.RegisterFunction(typeof(Year));
            SqliteFunction.RegisterFunction(typeof(Month));
            SqliteFunction.RegisterFunction(typeof(Day));
            SqliteFunction.RegisterFunction(typeof(Convert));
            SqliteFunction.RegisterFunction(typeof(Len));
        }

        internal static string FormatDate(DateTime value)
        {
            return value.ToString(DateFormat, CultureInfo.InvariantCulture);
        }

        /// <summary>A date given as text (ISO or day-month-year, as SQL Server's dmy setting reads it) or as a date.</summary>
        internal static DateTime? ParseDate(object value)
        {
            if (value is DateTime) return (DateTime)value;
            var text = value as string;
            DateTime result;
            if (text != null && DateTime.TryParseExact(text.Trim(), DateFormats, CultureInfo.InvariantCulture, DateTimeStyles.None, out result))
                return result;
            return null;
        }

        [SqliteFunction(Name = "GETDATE", Arguments = 0, FuncType = FunctionType.Scalar)]
        sealed class GetDate : SqliteFunction
        {
            public override object Invoke(object[] args)
            {
                // Returns text to whole seconds, where SQL Server's GETDATE returns a datetime
                // with milliseconds.
                return FormatDate(DateTime.Now);
            }
        }

        [SqliteFunction(Name = "YEAR", Arguments = 1, FuncType = FunctionType.Scalar)]
        sealed class Year : SqliteFunction
        {
            public override object Invoke(object[] args)
            {
                var d = ParseDate(args[0]);
                // Text that matches no entry of DateFormats gives null here, as in MONTH and DAY.
                // SQL Server raises a conversion error instead.
                return d.HasValue ? (object)d.Value.Year : null;
            }
        }

        [SqliteFunction(Name = "MONTH", Arguments = 1, FuncType = FunctionType.Scalar)]
        sealed class Month : SqliteFunction
        {
            public override object Invoke(object[] args)
            {
                var d = ParseDate(args[0]);
                return d.HasValue ? (object)d.Value.Month : null;
            }
        }

        [SqliteFunction(Name = "DAY", Arguments = 1, FuncType = FunctionType.Scalar)]
        sealed class Day : SqliteFunction
        {
            public override object Invoke(object[] args)
            {
                var d = ParseDate(args[0]);
                return d.HasValue ? (object)d.Value.Day : null;
            }
        }

        // CONVERT(type, value[, style]); the command text rewrite quotes the type name.
        [SqliteFunction(Name = "CONVERT", Arguments = -1, FuncType = FunctionType.Scalar)]
        sealed class Convert : SqliteFunction
        {
            public override object Invoke(object[] args)
            {
                string type = (args[0] as string ?? "").ToUpperInvariant();
                // Any type not starting with DATE or SMALLDATE returns the value unchanged, and a
                // style argument is ignored. CONVERT(int, '12') therefore stays text, unlike in
                // SQL Server.
                if (!type.StartsWith("DATE") && !type.StartsWith("SMALLDATE")) return args[1];
                var d = ParseDate(args[1]);
                // CONVERT(date, ...) keeps the time of day here, which SQL Server's date type
                // drops.
                return d.HasValue ? FormatDate(d.Value) : null;
            }
        }

        [SqliteFunction(Name = "LEN", Arguments = 1, FuncType = FunctionType.Scalar)]
        sealed class Len : SqliteFunction
        {
            public override object Invoke(object[] args)
            {
                if (args[0] == null || args[0] is DBNull) return null;
                return System.Convert.ToString(args[0], CultureInfo.InvariantCulture).TrimEnd(' ').Length;
            }
        }
    }
}
