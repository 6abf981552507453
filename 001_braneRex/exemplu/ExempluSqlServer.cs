// Does SQL Server's part for the CLR table function over ANAF.GETInformationFromANAF: calls the row
// filler ANAF.FillRowFoundTable for each element and prints the row's columns, one line per row.
// Start: mono ExempluSqlServer.exe <CUI,CUI,...> [yyyy-MM-dd]
using System;
using System.Globalization;
using System.Linq;
using System.Reflection;

public static class ExempluSqlServer
{
    public static void Main(string[] args)
    {
        DateTime data = args.Length > 1 ? DateTime.ParseExact(args[1], "yyyy-MM-dd", CultureInfo.InvariantCulture) : DateTime.Today;
        MethodInfo fillRow = typeof(ANAF).GetMethod("FillRowFoundTable");
        ParameterInfo[] coloane = fillRow.GetParameters();

        foreach (object rand in ANAF.GETInformationFromANAF(args[0], data))
        {
            var valori = new object[coloane.Length];
            valori[0] = rand;
            fillRow.Invoke(null, valori);
            Console.WriteLine(string.Join(" | ", coloane.Skip(1).Select(c => c.Name + "=" + valori[c.Position])));
        }
    }
}
