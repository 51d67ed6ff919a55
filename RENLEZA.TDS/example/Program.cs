using System;
using System.Globalization;

namespace RENLEZA.TDS.Example
{
	/// <summary>
	/// Example.exe YEAR CATEGORY INCOME, such as Example.exe 201415 1 400000: prints the slab tax,
	/// the surcharge on it, the cess on both and the Chapter VI-A limit, each from Calc. CATEGORY
	/// is a Const.EnumCategory number, 1 to 4.
	/// </summary>
	class Program
	{
		static void Main(string[] args)
		{
			int lYear = int.Parse(args[0]);
			decimal lIncome = decimal.Parse(args[2], CultureInfo.InvariantCulture);
			decimal lTax = Calc.CalculateIncomeTax(lYear, (Const.EnumCategory)int.Parse(args[1]), lIncome);
			decimal lSurcharge = Calc.CalculateSurcharge(lYear, lIncome, lTax);
			Console.WriteLine("Income tax: " + lTax.ToString("0.##", CultureInfo.InvariantCulture));
			Console.WriteLine("Surcharge: " + lSurcharge.ToString("0.##", CultureInfo.InvariantCulture));
			Console.WriteLine("Cess: " + Calc.CalculateCess(lYear, lTax + lSurcharge).ToString("0.##", CultureInfo.InvariantCulture));
			Console.WriteLine("Chapter VI-A limit: " + Calc.GetCapter6ALimit(lYear).ToString("0.##", CultureInfo.InvariantCulture));
		}
	}
}
