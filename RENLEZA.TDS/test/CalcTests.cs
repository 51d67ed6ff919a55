using System;
using NUnit.Framework;

namespace RENLEZA.TDS.Tests
{
	/// <summary>
	/// Calc's four calls, then the rules they rest on.
	/// </summary>
	public class CalcTests
	{
		[Test]
		public void CalculateIncomeTax()
		{
			Assert.AreEqual(13000m, Calc.CalculateIncomeTax(201415, Const.EnumCategory.Others, 400000m));
		}

		[Test]
		public void CalculateSurcharge()
		{
			Assert.AreEqual(699000m, Calc.CalculateSurcharge(201415, 20000000m, 5825000m));
		}

		/// <summary>
		/// 2% for 2006-07 alone, 3% for every other code.
		/// </summary>
		[TestCase(201415, 1500)]
		[TestCase(200607, 1000)]
		[TestCase(200506, 1500)]
		public void CalculateCess(int pFinYear, decimal pCess)
		{
			Assert.AreEqual(pCess, Calc.CalculateCess(pFinYear, 50000m));
		}

		/// <summary>
		/// 100000 up to 201314, 150000 after it.
		/// </summary>
		[TestCase(201314, 100000)]
		[TestCase(201415, 150000)]
		public void GetCapter6ALimit(int pFinYear, decimal pLimit)
		{
			Assert.AreEqual(pLimit, Calc.GetCapter6ALimit(pFinYear));
		}

		/// <summary>
		/// Each year's slabs meet without a jump: every rupee adds 0%, 10%, 20% or 30%, so each fixed
		/// sum is the full tax of the slabs below it. The rebates' edge at 500000 is left to the
		/// rebate test.
		/// </summary>
		[Test]
		public void SlabsMeetWithoutAJump()
		{
			foreach (int lYear in new[] { 200506, 200607, 200708, 200809, 200910, 201011, 201112, 201213, 201314, 201415, 201516, 201617 })
				foreach (Const.EnumCategory lCategory in Enum.GetValues(typeof(Const.EnumCategory)))
					for (decimal lIncome = 0; lIncome <= 1500000; lIncome += 1000)
					{
						decimal lStep = Calc.CalculateIncomeTax(lYear, lCategory, lIncome + 1) - Calc.CalculateIncomeTax(lYear, lCategory, lIncome);
						if (lIncome != 500000)
							Assert.Contains(lStep, new[] { 0m, 0.1m, 0.2m, 0.3m }, lYear + " " + lCategory + " " + lIncome);
					}
		}

		/// <summary>
		/// One slab edge a year, at its fixed sum; the senior groups share slabs until 2010-11 and
		/// split from 2011-12.
		/// </summary>
		[TestCase(200506, Const.EnumCategory.Woman, 250000, 21500)]
		[TestCase(200607, Const.EnumCategory.SeniorCitizen80, 250000, 13000)]
		[TestCase(200708, Const.EnumCategory.Woman, 250000, 20500)]
		[TestCase(200809, Const.EnumCategory.SeniorCitizen60, 500000, 47500)]
		[TestCase(200910, Const.EnumCategory.Others, 500000, 54000)]
		[TestCase(201011, Const.EnumCategory.SeniorCitizen80, 500000, 26000)]
		[TestCase(201011, Const.EnumCategory.SeniorCitizen60, 500000, 26000)]
		[TestCase(201112, Const.EnumCategory.SeniorCitizen80, 500000, 0)]
		[TestCase(201112, Const.EnumCategory.SeniorCitizen60, 500000, 25000)]
		[TestCase(201213, Const.EnumCategory.Woman, 1000000, 130000)]
		[TestCase(201314, Const.EnumCategory.SeniorCitizen60, 1000000, 125000)]
		[TestCase(201516, Const.EnumCategory.SeniorCitizen80, 1000000, 100000)]
		[TestCase(201617, Const.EnumCategory.Others, 1000000, 125000)]
		public void SlabEdges(int pFinYear, Const.EnumCategory pCategory, decimal pIncome, decimal pTax)
		{
			Assert.AreEqual(pTax, Calc.CalculateIncomeTax(pFinYear, pCategory, pIncome));
		}

		/// <summary>
		/// The rebate, 2000 for 2013-14 to 2015-16 and 5000 for unlisted years, applies up to an
		/// income of 500000 and takes a tax at or under it to 0.
		/// </summary>
		[TestCase(201314, 500000, 28000)]
		[TestCase(201314, 500001, 30000.2)]
		[TestCase(201314, 220000, 0)]
		[TestCase(201415, 500000, 23000)]
		[TestCase(201516, 270000, 0)]
		[TestCase(201617, 500000, 20000)]
		[TestCase(201617, 500001, 25000.2)]
		[TestCase(201617, 300000, 0)]
		public void Rebate(int pFinYear, decimal pIncome, decimal pTax)
		{
			Assert.AreEqual(pTax, Calc.CalculateIncomeTax(pFinYear, Const.EnumCategory.Others, pIncome));
		}

		[TestCase(201011)]
		[TestCase(201415)]
		[TestCase(201617)]
		public void GroupMatchingNoCaseGivesZero(int pFinYear)
		{
			Assert.AreEqual(0m, Calc.CalculateIncomeTax(pFinYear, 0, 2000000m));
		}

		/// <summary>
		/// A flat 10% above 1000000 before 2009-10, nothing from 2009-10 to 2012-13, and from 2013-14
		/// above 10000000 at 10%, 12% or 15%, capped at 70% of the income above the limit.
		/// </summary>
		[TestCase(200809, 1000000, 100000, 0)]
		[TestCase(200809, 1000001, 100000, 10000)]
		[TestCase(201112, 20000000, 5000000, 0)]
		[TestCase(201314, 10000000, 2830000, 0)]
		[TestCase(201314, 10100000, 2860000, 70000)]
		[TestCase(201314, 20000000, 5830000, 583000)]
		[TestCase(201415, 10100000, 2855000, 70000)]
		[TestCase(201617, 20000000, 5825000, 873750)]
		public void SurchargeThresholdAndCap(int pFinYear, decimal pIncome, decimal pTax, decimal pSurcharge)
		{
			Assert.AreEqual(pSurcharge, Calc.CalculateSurcharge(pFinYear, pIncome, pTax));
		}
	}
}
