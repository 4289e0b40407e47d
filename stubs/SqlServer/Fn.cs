// Stand-in for SQL Server's built-in functions and conversions (CONVERT styles, dates, string + number),
// registered as SQLite functions on every connection of the SQL Server stand-in.
using System.Globalization;
using System.Text.RegularExpressions;
using Microsoft.Data.Sqlite;

namespace SqlStandIn;

public static class Fn
{
    static readonly CultureInfo Inv = CultureInfo.InvariantCulture;
    public static readonly Regex DateRx = new(@"^\d{4}-\d\d-\d\d \d\d:\d\d:\d\d\.\d{3}$"), TimeRx = new(@"^\d\d:\d\d:\d\d\.\d{7}$");
    public static string DateText(DateTime d) => d.ToString("yyyy-MM-dd HH:mm:ss.fff", Inv);
    public static string TimeText(TimeSpan t) => new DateTime(t.Ticks % TimeSpan.TicksPerDay).ToString("HH:mm:ss.fffffff", Inv);
    static SqlError ConvErr(object v, string type) => new(245, $"Conversion failed when converting the nvarchar value '{v}' to data type {type}.");

    public static string ToStr(object v) => v switch
    {
        null => null, string s => s, double d => d.ToString("G15", Inv), float f => f.ToString(Inv), decimal m => m.ToString(Inv),
        byte[] b => System.Text.Encoding.Unicode.GetString(b), bool b => b ? "1" : "0", DateTime dt => DateText(dt), _ => Convert.ToString(v, Inv)
    };
    public static object ToNumber(object v, string type = "int")
    {
        switch (v)
        {
            case null: return null;
            case long or double: return v;
            case int or short or byte or bool or float or decimal: return Convert.ToDouble(v) is var d && d == Math.Floor(d) && Math.Abs(d) < 1e15 && v is not float and not decimal ? (object)(long)d : d;
            case string s:
                s = s.Trim();
                if (s == "") return 0L;
                if (long.TryParse(s, NumberStyles.AllowLeadingSign, Inv, out var l)) return l;
                if (double.TryParse(s, NumberStyles.Float, Inv, out var x)) return x;
                if (DateRx.IsMatch(s)) return (ToDate(s) - new DateTime(1900, 1, 1)).TotalDays;
                throw ConvErr(s, type);
            case byte[] b: return b.Length == 0 ? 0L : (long)b[^1];
            default: return Convert.ToDouble(v, Inv);
        }
    }
    static readonly string[] IsoFormats = { "yyyy-MM-dd HH:mm:ss.fff", "yyyy-MM-dd HH:mm:ss", "yyyy-MM-dd HH:mm", "yyyy-MM-dd", "yyyy-MM-ddTHH:mm:ss.FFFFFFF", "yyyy-MM-ddTHH:mm:ss",
        "yyyy/MM/dd", "yyyy/MM/dd HH:mm:ss", "yyyy/M/d", "yyyy/M/d H:mm:ss", "yyyy.MM.dd", "yyyy.MM.dd HH:mm:ss", "yyyyMMdd", "yyyyMMdd HH:mm:ss", "yyyy-M-d", "yyyy-M-d H:mm:ss", "yyyy-MM-dd HH:mm:ss.FFFFFFF",
        "HH:mm:ss", "HH:mm:ss.FFFFFFF", "H:mm", "h:mm tt", "h:mm:ss tt", "MMM d yyyy h:mmtt", "MMM d yyyy", "d MMM yyyy", "d MMM yyyy HH:mm:ss:fff", "yyyy-MM-ddTHH:mm:ss.FFFFFFFzzz" };
    static readonly string[] Mdy = { "M/d/yyyy", "M/d/yyyy H:mm:ss", "M/d/yyyy h:mm:ss tt", "M/d/yyyy h:mm tt", "M/d/yyyy H:mm", "M-d-yyyy", "M.d.yyyy", "M/d/yy" };
    static readonly string[] Dmy = { "d/M/yyyy", "d/M/yyyy H:mm:ss", "d/M/yyyy h:mm:ss tt", "d-M-yyyy", "d.M.yyyy", "d-M-yyyy H:mm:ss", "d/M/yy", "d.M.yy", "d-M-yy" };
    public static bool TryDate(string s, int style, out DateTime d)
    {
        s = Regex.Replace(s.Trim(), @"\s+", " ");
        var f = style is 3 or 4 or 5 or 103 or 104 or 105 or 13 or 113 ? Dmy.Concat(IsoFormats) : IsoFormats.Concat(Mdy);
        if (DateTime.TryParseExact(s, f.ToArray(), Inv, DateTimeStyles.AllowWhiteSpaces | DateTimeStyles.NoCurrentDateDefault, out d))
        { if (d.Year == 1 && !s.StartsWith("0001")) d = new DateTime(1900, 1, 1).Add(d.TimeOfDay); return true; }
        return false;
    }
    public static DateTime ToDate(object v, int style = 0)
    {
        switch (v)
        {
            case DateTime dt: return dt;
            case string e when e.Trim() == "": return new DateTime(1900, 1, 1);
            case string s when TryDate(s, style, out var d): return d;
            case long or double or int: return new DateTime(1900, 1, 1).AddDays(Convert.ToDouble(v));
            default: throw new SqlError(241, $"Conversion failed when converting date and/or time from character string.");
        }
    }
    public static TimeSpan ToTime(object v) => v is TimeSpan t ? t : ToDate(v).TimeOfDay;
    static bool IsDateLike(object v) => v is string s && (DateRx.IsMatch(s) || TimeRx.IsMatch(s));

    /// <summary>CAST/CONVERT(type, value, style) as SQL Server does it; also applied when a value is stored in a typed column.</summary>
    public static object Conv(string type, object v, int style = -1, bool tryOnly = false)
    {
        if (v == null || v is DBNull) return null;
        var m = Regex.Match(type.ToLowerInvariant(), @"^\s*(\w+)\s*(?:\(\s*(\w+)\s*(?:,\s*(\d+))?\))?");
        string t = m.Groups[1].Value; int.TryParse(m.Groups[2].Value, out int n); bool max = m.Groups[2].Value == "max";
        try
        {
            switch (t)
            {
                case "int": case "bigint": case "smallint": case "tinyint": case "integer":
                    if (v is string s0 && s0.Contains('.') && !DateRx.IsMatch(s0)) throw ConvErr(v, t);
                    var x = ToNumber(v, t); return x is double d0 ? (long)Math.Truncate(d0) : x;
                case "bit": if (v is string sb && (sb.Equals("true", StringComparison.OrdinalIgnoreCase) || sb.Equals("false", StringComparison.OrdinalIgnoreCase))) return sb.Length == 4 ? 1L : 0L;
                    return Convert.ToDouble(ToNumber(v, t)) != 0 ? 1L : 0L;
                case "decimal": case "numeric": case "money": case "smallmoney":
                    {
                        int scale = t.Contains("money") ? 4 : m.Groups[3].Success ? int.Parse(m.Groups[3].Value) : 0;
                        // The result is a double rounded to the scale, not SQL Server's exact
                        // fixed-point decimal, so values with many digits can lose precision here.
                        var r = Math.Round(Convert.ToDouble(ToNumber(v, t)), scale, MidpointRounding.AwayFromZero);
                        return scale == 0 && Math.Abs(r) < 9e15 ? (object)(long)r : r;
                    }
                case "float": case "real": return Convert.ToDouble(ToNumber(v, t));
                case "date": return DateText(ToDate(v, style).Date);
                case "datetime": case "smalldatetime": case "datetime2": case "datetimeoffset": return DateText(ToDate(v, style));
                case "time":
                    {
                        var tv = v is string ts && TimeRx.IsMatch(ts) ? TimeSpan.Parse(ts, Inv) : ToTime(ToDate(v, style));
                        long unit = m.Groups[2].Success ? (long)Math.Pow(10, 7 - Math.Min(n, 7)) : 1; // time(n) rounds to n decimals of a second
                        return TimeText(new TimeSpan((tv.Ticks + unit / 2) / unit * unit));
                    }
                case "char": case "varchar": case "nchar": case "nvarchar": case "text": case "ntext": case "sysname":
                    {
                        string s = v is string vs && IsDateLike(vs) && (style >= 0 || DateRx.IsMatch(vs)) ? FormatDate(vs, style) : ToStr(v);
                        int len = max || t.EndsWith("text") ? int.MaxValue : n > 0 ? n : 30;
                        return s.Length > len ? s[..len] : s;
                    }
                case "varbinary": case "binary": case "image": return v is string sv ? System.Text.Encoding.Unicode.GetBytes(sv) : v;
                case "uniqueidentifier": return ToStr(v).ToUpperInvariant();
                default: return v;
            }
        }
        catch (SqlError) when (tryOnly) { return null; }
    }
    static string FormatDate(string s, int style)
    {
        if (TimeRx.IsMatch(s)) { var ts = new DateTime(TimeSpan.Parse(s, Inv).Ticks); return style is 8 or 108 or 24 ? ts.ToString("HH:mm:ss", Inv) : style is 14 or 114 ? ts.ToString("HH:mm:ss:fff", Inv) : style is 0 or 100 ? ts.ToString("h:mmtt", Inv) : s; }
        var d = ToDate(s);
        string F(string f) => d.ToString(f, Inv);
        string Mon() => F("MMM") + " " + d.Day.ToString().PadLeft(2) + " " + F("yyyy") + " ";
        string H12() => (d.Hour % 12 == 0 ? 12 : d.Hour % 12).ToString().PadLeft(2);
        return style switch
        {
            1 => F("MM/dd/yy"), 101 => F("MM/dd/yyyy"), 2 => F("yy.MM.dd"), 102 => F("yyyy.MM.dd"), 3 => F("dd/MM/yy"), 103 => F("dd/MM/yyyy"),
            4 => F("dd.MM.yy"), 104 => F("dd.MM.yyyy"), 5 => F("dd-MM-yy"), 105 => F("dd-MM-yyyy"), 6 => F("dd MMM yy"), 106 => F("dd MMM yyyy"),
            7 => F("MMM dd, yy"), 107 => F("MMM dd, yyyy"), 8 or 108 or 24 => F("HH:mm:ss"), 9 or 109 => Mon() + H12() + F(":mm:ss:ffftt"),
            10 => F("MM-dd-yy"), 110 => F("MM-dd-yyyy"), 11 => F("yy/MM/dd"), 111 => F("yyyy/MM/dd"), 12 => F("yyMMdd"), 112 => F("yyyyMMdd"),
            13 or 113 => F("dd MMM yyyy HH:mm:ss:fff"), 14 or 114 => F("HH:mm:ss:fff"), 20 or 120 => F("yyyy-MM-dd HH:mm:ss"),
            21 or 25 or 121 => F("yyyy-MM-dd HH:mm:ss.fff"), 126 or 127 => d.Millisecond == 0 ? F("yyyy-MM-ddTHH:mm:ss") : F("yyyy-MM-ddTHH:mm:ss.fff"),
            _ => Mon() + H12() + F(":mmtt")
        };
    }

    static object Add(object a, object b)
    {
        if (a == null || b == null) return null;
        if (a is string sa && b is string sb) return sa + sb;
        if (a is byte[] || b is byte[]) return ToStr(a) + ToStr(b);
        if (a is string da && DateRx.IsMatch(da)) return DateText(ToDate(da).AddDays(Convert.ToDouble(ToNumber(b))));
        var x = ToNumber(a); var y = ToNumber(b);
        return x is long l1 && y is long l2 ? (object)(l1 + l2) : Convert.ToDouble(x) + Convert.ToDouble(y);
    }
    public static int? Cmp(object a, object b)
    {
        if (a == null || b == null) return null;
        if (a is string sa && b is string sb)
        {
            if ((DateRx.IsMatch(sa) || DateRx.IsMatch(sb)) && TryDate(sa, 0, out var da) && TryDate(sb, 0, out var db)) return da.CompareTo(db);
            // Strings compare ordinally without case, and trailing spaces count. SQL Server's
            // default collations ignore trailing spaces, so 'a' = 'a ' is true there but false
            // here.
            return string.Compare(sa, sb, StringComparison.OrdinalIgnoreCase);
        }
        if (a is string || b is string)
        {
            if (bool.TryParse(a as string ?? b as string, out var bv) && (a is long || b is long)) return (a as long? ?? (bv ? 1L : 0L)).CompareTo(b as long? ?? (bv ? 1L : 0L));
            var s = (a as string ?? b as string);
            if (DateRx.IsMatch(s) || TryDate(s, 0, out _) && !double.TryParse(s, NumberStyles.Float, Inv, out _)) return ToDate(a).CompareTo(ToDate(b));
        }
        return Convert.ToDouble(ToNumber(a)).CompareTo(Convert.ToDouble(ToNumber(b)));
    }
    static string Part(string p) => p.ToLowerInvariant() switch
    {
        "yy" or "yyyy" or "year" => "year", "qq" or "q" or "quarter" => "quarter", "mm" or "m" or "month" => "month", "dy" or "y" or "dayofyear" => "dayofyear",
        "dd" or "d" or "day" => "day", "wk" or "ww" or "week" => "week", "dw" or "w" or "weekday" => "weekday", "hh" or "hour" => "hour",
        "mi" or "n" or "minute" => "minute", "ss" or "s" or "second" => "second", "ms" or "millisecond" => "millisecond", var o => o
    };
    static object DateAdd(string part, object n, object v)
    {
        if (n == null || v == null) return null;
        bool time = v is string s && TimeRx.IsMatch(s);
        var d = time ? new DateTime(1900, 1, 1).Add(TimeSpan.Parse((string)v, Inv)) : ToDate(v); var k = Convert.ToDouble(ToNumber(n)); int i = (int)k;
        d = Part(part) switch
        {
            "year" => d.AddYears(i), "quarter" => d.AddMonths(3 * i), "month" => d.AddMonths(i), "day" or "dayofyear" or "weekday" => d.AddDays(i), "week" => d.AddDays(7 * i),
            "hour" => d.AddHours(i), "minute" => d.AddMinutes(i), "second" => d.AddSeconds(i), "millisecond" => d.AddMilliseconds(i), _ => throw new SqlError(155, $"'{part}' is not a recognized dateadd option.")
        };
        return time ? TimeText(d.TimeOfDay) : DateText(d);
    }
    static object DateDiff(string part, object a, object b)
    {
        if (a == null || b == null) return null;
        DateTime x = ToDate(a), y = ToDate(b);
        return Part(part) switch
        {
            "year" => (long)(y.Year - x.Year), "quarter" => (long)((y.Year - x.Year) * 4 + (y.Month - 1) / 3 - (x.Month - 1) / 3), "month" => (long)((y.Year - x.Year) * 12 + y.Month - x.Month),
            "day" or "dayofyear" or "weekday" => (long)(y.Date - x.Date).TotalDays, "week" => (long)((y.Date.AddDays(-(int)y.DayOfWeek) - x.Date.AddDays(-(int)x.DayOfWeek)).TotalDays / 7),
            "hour" => (long)(Trunc(y, TimeSpan.TicksPerHour) - Trunc(x, TimeSpan.TicksPerHour)), "minute" => (long)(Trunc(y, TimeSpan.TicksPerMinute) - Trunc(x, TimeSpan.TicksPerMinute)),
            "second" => (long)(Trunc(y, TimeSpan.TicksPerSecond) - Trunc(x, TimeSpan.TicksPerSecond)), "millisecond" => (long)(y - x).TotalMilliseconds, _ => throw new SqlError(155, $"'{part}' is not a recognized datediff option.")
        };
    }
    static long Trunc(DateTime d, long unit) => d.Ticks / unit;
    static object DatePart(string part, object v)
    {
        if (v == null) return null;
        var d = v is string s && TimeRx.IsMatch(s) ? new DateTime(1900, 1, 1).Add(TimeSpan.Parse(s, Inv)) : ToDate(v);
        return (long)(Part(part) switch
        {
            "year" => d.Year, "quarter" => (d.Month + 2) / 3, "month" => d.Month, "dayofyear" => d.DayOfYear, "day" => d.Day, "week" => Inv.Calendar.GetWeekOfYear(d, CalendarWeekRule.FirstDay, DayOfWeek.Sunday),
            "weekday" => (int)d.DayOfWeek + 1, "hour" => d.Hour, "minute" => d.Minute, "second" => d.Second, "millisecond" => d.Millisecond, _ => 0
        });
    }
    static object Round(object v, object n, object f)
    {
        if (v == null) return null;
        var x = ToNumber(v); int k = Convert.ToInt32(ToNumber(n) ?? 0L); bool trunc = f != null && Convert.ToInt64(ToNumber(f)) != 0;
        double p = Math.Pow(10, k), d = Convert.ToDouble(x) * p;
        d = (trunc ? Math.Truncate(d) : Math.Round(d, MidpointRounding.AwayFromZero)) / p;
        return x is long ? (object)(long)d : d;
    }
    static object Num(object v, Func<double, double> f) => v == null ? null : ToNumber(v) is long l ? (object)l : f(Convert.ToDouble(ToNumber(v)));

    public static void Register(SqliteConnection c, Func<string, DateTime> now)
    {
        c.CreateFunction("tsql_add", (object a, object b) => Add(a, b), true);
        c.CreateFunction("tsql_sub", (object a, object b) => a is string s && DateRx.IsMatch(s) && b is not string ? Add(a, -Convert.ToDouble(ToNumber(b))) : a == null || b == null ? null
            : ToNumber(a) is long x && ToNumber(b) is long y ? x - y : (object)(Convert.ToDouble(ToNumber(a)) - Convert.ToDouble(ToNumber(b))), true);
        c.CreateFunction("tsql_cmp", (object a, object b) => Cmp(a, b), true);
        c.CreateFunction("tsql_convert", (string t, object v, object s) => Conv(t, v, s == null ? -1 : Convert.ToInt32(ToNumber(s))), true);
        c.CreateFunction("tsql_tryconvert", (string t, object v, object s) => Conv(t, v, s == null ? -1 : Convert.ToInt32(ToNumber(s)), true), true);
        // Reads the local clock directly. The now argument given to Register is never used.
        c.CreateFunction("tsql_getdate", () => DateText(DateTime.Now), false);
        c.CreateFunction("tsql_dateadd", (string p, object n, object d) => DateAdd(p, n, d), true);
        c.CreateFunction("tsql_datediff", (string p, object a, object b) => DateDiff(p, a, b), true);
        c.CreateFunction("tsql_datepart", (string p, object d) => DatePart(p, d), true);
        c.CreateFunction("tsql_datename", (string p, object d) => d == null ? null : Part(p) == "month" ? ToDate(d).ToString("MMMM", Inv) : Part(p) == "weekday" ? ToDate(d).DayOfWeek.ToString() : ToStr(DatePart(p, d)), true);
        c.CreateFunction("tsql_eomonth", (object d) => d == null ? null : DateText(ToDate(d).Date.AddDays(1 - ToDate(d).Day).AddMonths(1).AddDays(-1)), true);
        c.CreateFunction("tsql_len", (object s) => s == null ? null : (object)(long)ToStr(s).TrimEnd(' ').Length, true);
        // A negative length gives an empty string here. SQL Server's LEFT raises an invalid length
        // error instead.
        c.CreateFunction("tsql_left", (object s, object n) => s == null || n == null ? null : ToStr(s)[..Math.Min(ToStr(s).Length, Math.Max(0, Convert.ToInt32(ToNumber(n))))], true);
        c.CreateFunction("tsql_right", (object s, object n) => s == null || n == null ? null : ToStr(s)[Math.Max(0, ToStr(s).Length - Convert.ToInt32(ToNumber(n)))..], true);
        c.CreateFunction("tsql_charindex", (object f, object s, object st) => f == null || s == null ? null : (object)(long)(ToStr(s).IndexOf(ToStr(f), Math.Max(0, Convert.ToInt32(ToNumber(st) ?? 1L) - 1) is var i && i <= ToStr(s).Length ? i : ToStr(s).Length, StringComparison.OrdinalIgnoreCase) + 1), true);
        c.CreateFunction("tsql_stuff", (object s, object st, object n, object r) => s == null ? null : StuffStr(ToStr(s), Convert.ToInt32(ToNumber(st)), Convert.ToInt32(ToNumber(n)), ToStr(r) ?? ""), true);
        c.CreateFunction("tsql_replace", (object s, object f, object r) => s == null || f == null || r == null ? null : ToStr(s).Replace(ToStr(f), ToStr(r), StringComparison.OrdinalIgnoreCase), true);
        c.CreateFunction("tsql_round", (object v, object n, object f) => Round(v, n, f), true);
        c.CreateFunction("tsql_floor", (object v) => Num(v, Math.Floor), true);
        c.CreateFunction("tsql_ceiling", (object v) => Num(v, Math.Ceiling), true);
        // Always gives a double here. SQL Server's POWER returns the type of its first argument,
        // so POWER(2, 3) is an int there.
        c.CreateFunction("tsql_power", (object v, object p) => v == null || p == null ? null : (object)Math.Pow(Convert.ToDouble(ToNumber(v)), Convert.ToDouble(ToNumber(p))), true);
        c.CreateFunction("tsql_sqrt", (object v) => v == null ? null : (object)Math.Sqrt(Convert.ToDouble(ToNumber(v))), true);
        // Only text that parses as a double counts here. SQL Server's ISNUMERIC also returns 1 for
        // some other strings, such as a currency symbol.
        c.CreateFunction("tsql_isnumeric", (object v) => v is long or double || v is string s && double.TryParse(s.Trim(), NumberStyles.Float, Inv, out _) ? 1L : 0L, true);
        c.CreateFunction("tsql_isdate", (object v) => v is string s && TryDate(s, 0, out _) ? 1L : 0L, true);
        c.CreateFunction("tsql_newid", () => Guid.NewGuid().ToString().ToUpperInvariant(), false);
        // A negative count gives an empty string here, where SQL Server's REPLICATE returns NULL.
        c.CreateFunction("tsql_replicate", (object s, object n) => s == null || n == null ? null : string.Concat(Enumerable.Repeat(ToStr(s), Math.Max(0, Convert.ToInt32(ToNumber(n))))), true);
        c.CreateFunction("tsql_reverse", (object s) => s == null ? null : new string(ToStr(s).Reverse().ToArray()), true);
        c.CreateFunction("tsql_format", (object v, string f) => v == null ? null : v is string s && IsDateLike(s) ? ToDate(s).ToString(f, Inv) : Convert.ToDouble(ToNumber(v)).ToString(f, Inv), true);
        c.CreateFunction("tsql_concat", (object[] a) => string.Concat(a.Select(x => ToStr(x) ?? "")), true);
        c.CreateFunction("tsql_objname", (string s) => s == null ? null : Regex.Replace(s.Split('.').Last(), @"[\[\]""]", ""), true);
        // Only a null year gives NULL here. SQL Server's DATEFROMPARTS returns NULL when any of
        // the three parts is NULL.
        c.CreateFunction("tsql_datefromparts", (object y, object m, object d) => y == null ? null : DateText(new DateTime(Convert.ToInt32(y), Convert.ToInt32(m), Convert.ToInt32(d))), true);
    }
    static string StuffStr(string s, int start, int n, string r)
    {
        if (start < 1 || start > s.Length || n < 0) return null;
        return s[..(start - 1)] + r + s[Math.Min(s.Length, start - 1 + n)..];
    }
}
