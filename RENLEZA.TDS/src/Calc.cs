/*
 * Works out a slab tax from a year code, a taxpayer group and an income, plus a surcharge on a tax
 * figure, a cess on an amount and a yearly deduction ceiling. The methods are static, share no
 * state and call none of each other, so the order of calls does not change any result.
 * CalculateSurcharge takes the slab tax as an argument rather than working it out itself. Each
 * method picks its rule from the year code: the tax and surcharge methods use a switch with a
 * default, and the other two use a single comparison. Adding a year means adding a case to each
 * method whose rule changes.
 */
namespace RENLEZA.TDS
{
	/// <summary>
	/// Stateless tax helpers keyed by a financial year code such as 201415 for 2014-15. All amounts
	/// are decimals and nothing here rounds, so results can carry fractions.
	/// </summary>
	public class Calc
	{
		/// <summary>
		/// Returns the slab tax for one year and taxpayer group, before surcharge and cess. The
		/// rebate is already taken off for 2013-14, 2014-15, 2015-16 and every unlisted year code.
		/// A group that matches no case leaves the tax at 0, and so does a negative income.
		/// </summary>
		public static decimal CalculateIncomeTax(int pFinYear, Const.EnumCategory pCategory, decimal pIncome)
		{
			// This starting 0 is what a path that assigns nothing returns. That happens for a
			// category no inner case names, or for a negative income in the branches that also
			// test >= 0. For every listed group and year, the other paths set a value on each
			// income.
			decimal lIncomeTax = new decimal(0);

			// Year codes join the start year with the last two digits of the end year. Each higher
			// slab adds the full tax of the slabs below it as a fixed sum, so changing one limit
			// or rate means recomputing every fixed sum above it.
			switch(pFinYear)
			{
				#region 2005-06,2006-07
				// Two year codes stacked on one label run the same block. C# allows this only
				// because the first label has no statements of its own.
				case 200506:
				case 200607:
					// The inner switch has no default, so a category value that none of its cases
					// names leaves the tax at 0 for these years.
					switch(pCategory)
					{
						// Before 2011-12 both senior groups share one set of slabs.
						case Const.EnumCategory.SeniorCitizen60:
						case Const.EnumCategory.SeniorCitizen80:
							// Upper limits are inclusive, so an income exactly on a limit stays in
							// the lower slab. The tax comes out the same either way.
							if(pIncome <= new decimal(185000))
							{
								// The initial value is already 0, so this assignment only marks
								// the exempt slab and changes no result.
								lIncomeTax = new decimal(0);
							}
							else if(pIncome > new decimal(185000) && pIncome <= new decimal(250000))
							{
								// Income 200000 falls here: 15000 above the limit at 20% gives
								// 3000.
								lIncomeTax = (pIncome - new decimal(185000)) * 0.2m;
							}
							else if(pIncome > new decimal(250000))
							{
								// 13000 is 20% of the 65000 between 185000 and 250000.
								lIncomeTax = new decimal(13000) + (pIncome - new decimal(250000)) * 0.3m;
							}
							// This break leaves only the category switch. The outer break after it
							// is still needed to leave the year switch.
							break;
						// In these years women have a higher exempt limit than others, 135000
						// against 100000, but the same 30% rate above 250000.
						case Const.EnumCategory.Woman:
							if(pIncome <= new decimal(135000))
							{
								lIncomeTax = new decimal(0);
							}
							else if(pIncome > new decimal(135000) && pIncome <= new decimal(150000))
							{
								// Income 140000 is 5000 above the limit, and 10% of that gives
								// 500.
								lIncomeTax = (pIncome - new decimal(135000)) * 0.1m;
							}
							else if(pIncome > new decimal(150000) && pIncome <= new decimal(250000))
							{
								// 1500 is 10% of the 15000 between 135000 and 150000.
								lIncomeTax = new decimal(1500) + (pIncome - new decimal(150000)) * 0.2m;
							}
							else if(pIncome > new decimal(250000))
							{
								// 21500 adds 20% of the next 100000, which is 20000, to the 1500
								// below.
								lIncomeTax = new decimal(21500) + (pIncome - new decimal(250000)) * 0.3m;
							}
							break;
						// Others start paying at 100000, the lowest exempt limit of the three
						// groups in these years.
						case Const.EnumCategory.Others:
							if(pIncome <= new decimal(100000))
							{
								lIncomeTax = new decimal(0);
							}
							else if(pIncome > new decimal(100000) && pIncome <= new decimal(150000))
							{
								// Income 120000 is 20000 above the limit, and 10% of that gives
								// 2000.
								lIncomeTax = (pIncome - new decimal(100000)) * 0.1m;
							}
							else if(pIncome > new decimal(150000) && pIncome <= new decimal(250000))
							{
								// 5000 is 10% of the 50000 between 100000 and 150000. The 25000
								// below adds 20000 for the 20% slab.
								lIncomeTax = new decimal(5000) + (pIncome - new decimal(150000)) * 0.2m;
							}
							else if(pIncome > new decimal(250000))
							{
								// Income 300000 gives the fixed 25000 plus 30% of 50000, which is
								// 40000.
								lIncomeTax = new decimal(25000) + (pIncome - new decimal(250000)) * 0.3m;
							}
							break;
					}
					// C# forbids falling from one year case into the next, so every year block
					// ends in this outer break.
					break;
				#endregion
				#region 2007-08
				// 2007-08 raises each exempt limit by 10000 over the two years before: seniors go
				// to 195000, women to 145000 and others to 110000. The slab ends stay at 150000
				// and 250000.
				case 200708:
					switch(pCategory)
					{
						case Const.EnumCategory.SeniorCitizen60:
						case Const.EnumCategory.SeniorCitizen80:
							if(pIncome <= new decimal(195000))
							{
								lIncomeTax = new decimal(0);
							}
							else if(pIncome > new decimal(195000) && pIncome <= new decimal(250000))
							{
								// Income 220000 is 25000 above the limit, and 20% of that gives
								// 5000.
								lIncomeTax = (pIncome - new decimal(195000)) * 0.2m;
							}
							else if(pIncome > new decimal(250000))
							{
								// 11000 is 20% of the 55000 between 195000 and 250000.
								lIncomeTax = new decimal(11000) + (pIncome - new decimal(250000)) * 0.3m;
							}
							break;
						case Const.EnumCategory.Woman:
							// The women's exempt limit of 145000 sits only 5000 below the end of
							// the 10% slab.
							if(pIncome <= new decimal(145000))
							{
								lIncomeTax = new decimal(0);
							}
							else if(pIncome > new decimal(145000) && pIncome <= new decimal(150000))
							{
								// Income 148000 is 3000 above the limit, and 10% of that gives
								// 300.
								lIncomeTax = (pIncome - new decimal(145000)) * 0.1m;
							}
							else if(pIncome > new decimal(150000) && pIncome <= new decimal(250000))
							{
								// Only 5000 of income sits in the 10% slab, which gives the 500
								// carried up. 20500 adds 20000 for the 20% slab.
								lIncomeTax = new decimal(500) + (pIncome - new decimal(150000)) * 0.2m;
							}
							else if(pIncome > new decimal(250000))
							{
								// Income 300000 gives 20500 plus 30% of 50000, which is 35500.
								lIncomeTax = new decimal(20500) + (pIncome - new decimal(250000)) * 0.3m;
							}
							break;
						case Const.EnumCategory.Others:
							if(pIncome <= new decimal(110000))
							{
								lIncomeTax = new decimal(0);
							}
							else if(pIncome > new decimal(110000) && pIncome <= new decimal(150000))
							{
								// Income 130000 is 20000 above the limit, and 10% of that gives
								// 2000.
								lIncomeTax = (pIncome - new decimal(110000)) * 0.1m;
							}
							else if(pIncome > new decimal(150000) && pIncome <= new decimal(250000))
							{
								// 4000 is 10% of the 40000 between 110000 and 150000, and 24000
								// adds 20000.
								lIncomeTax = new decimal(4000) + (pIncome - new decimal(150000)) * 0.2m;
							}
							else if(pIncome > new decimal(250000))
							{
								// Income 300000 gives 24000 plus 15000, which is 39000.
								lIncomeTax = new decimal(24000) + (pIncome - new decimal(250000)) * 0.3m;
							}
							break;
					}
					break;
				#endregion
				#region 2008-09
				// From 2008-09 the 20% slab ends at 500000 instead of 250000.
				case 200809:
					switch(pCategory)
					{
						case Const.EnumCategory.SeniorCitizen60:
						case Const.EnumCategory.SeniorCitizen80:
							// The senior exempt limit rises to 225000. Unlike the earlier years,
							// seniors now also get a 10% slab, which runs up to 300000.
							if(pIncome <= new decimal(225000))
							{
								lIncomeTax = new decimal(0);
							}
							else if(pIncome > new decimal(225000) && pIncome <= new decimal(300000))
							{
								// Income 260000 is 35000 above the limit, and 10% of that gives
								// 3500.
								lIncomeTax = (pIncome - new decimal(225000)) * 0.1m;
							}
							else if(pIncome > new decimal(300000) && pIncome <= new decimal(500000))
							{
								// 7500 is 10% of the 75000 between 225000 and 300000.
								lIncomeTax = new decimal(7500) + (pIncome - new decimal(300000)) * 0.2m;
							}
							else if(pIncome > new decimal(500000))
							{
								// 47500 is the 7500 from the 10% slab plus 20% of 200000.
								lIncomeTax = new decimal(47500) + (pIncome - new decimal(500000)) * 0.3m;
							}
							break;
						case Const.EnumCategory.Woman:
							// Women are exempt up to 180000 this year. Their 10% slab runs from
							// there to 300000, the common end for all groups.
							if(pIncome <= new decimal(180000))
							{
								lIncomeTax = new decimal(0);
							}
							else if(pIncome > new decimal(180000) && pIncome <= new decimal(300000))
							{
								lIncomeTax = (pIncome - new decimal(180000)) * 0.1m;
							}
							else if(pIncome > new decimal(300000) && pIncome <= new decimal(500000))
							{
								// Income 400000 gives 12000 plus 20% of 100000, which is 32000.
								lIncomeTax = new decimal(12000) + (pIncome - new decimal(300000)) * 0.2m;
							}
							else if(pIncome > new decimal(500000))
							{
								// 52000 is 12000, which is 10% of 120000, plus 40000 from the 20%
								// slab.
								lIncomeTax = new decimal(52000) + (pIncome - new decimal(500000)) * 0.3m;
							}
							break;
						case Const.EnumCategory.Others:
							if(pIncome <= new decimal(150000))
							{
								lIncomeTax = new decimal(0);
							}
							else if(pIncome > new decimal(150000) && pIncome <= new decimal(300000))
							{
								// Income 200000 is 50000 above the limit, and 10% of that gives
								// 5000.
								lIncomeTax = (pIncome - new decimal(150000)) * 0.1m;
							}
							else if(pIncome > new decimal(300000) && pIncome <= new decimal(500000))
							{
								// Income 400000 gives 15000 plus 20000, which is 35000.
								lIncomeTax = new decimal(15000) + (pIncome - new decimal(300000)) * 0.2m;
							}
							else if(pIncome > new decimal(500000))
							{
								// 55000 is 15000, which is 10% of 150000, plus 40000.
								lIncomeTax = new decimal(55000) + (pIncome - new decimal(500000)) * 0.3m;
							}
							break;
					}
					break;
				#endregion
		#region 2009-10
				// 2009-10 raises the senior exempt limit by 15000, to 240000, and the women's and
				// others' limits by 10000, to 190000 and 160000. The slab ends stay at 300000 and
				// 500000.
				case 200910:
					switch (pCategory)
                    {
                        case Const.EnumCategory.SeniorCitizen60:
                        case Const.EnumCategory.SeniorCitizen80:
                            if(pIncome <= new decimal(240000))
                            {
                                lIncomeTax = new decimal(0);
                            }
                            else if(pIncome > new decimal(240000) && pIncome <= new decimal(300000))
                            {
                                // Income 270000 is 30000 above the limit, and 10% of that gives
                                // 3000.
                                lIncomeTax = (pIncome - new decimal(240000))*0.1m;
                            }
                            else if (pIncome > new decimal(300000) && pIncome <= new decimal(500000))
                            {
                                // 6000 is 10% of the 60000 between 240000 and 300000, and 46000
                                // adds 40000.
                                lIncomeTax = new decimal(6000) + (pIncome - new decimal(300000))*0.2m;
                            }
                            else if (pIncome > new decimal(500000))
                            {
                                // Income 600000 gives 46000 plus 30% of 100000, which is 76000.
                                lIncomeTax = new decimal(46000) + (pIncome - new decimal(500000))*0.3m;
                            }
                            break;
                        case Const.EnumCategory.Woman:
                            if (pIncome <= new decimal(190000))
                            {
                                lIncomeTax = new decimal(0);
                            }
                            else if (pIncome > new decimal(190000) && pIncome <= new decimal(300000))
                            {
                                // Income 250000 is 60000 above the limit, and 10% of that gives
                                // 6000.
                                lIncomeTax = (pIncome - new decimal(190000))*0.1m;
                            }
                            else if (pIncome > new decimal(300000) && pIncome <= new decimal(500000))
                            {
                                // 11000 is 10% of 110000, and 51000 adds 40000.
                                lIncomeTax = new decimal(11000) + (pIncome - new decimal(300000))*0.2m;
                            }
                            else if (pIncome > new decimal(500000))
                            {
                                // Income 600000 gives 51000 plus 30000, which is 81000.
                                lIncomeTax = new decimal(51000) + (pIncome - new decimal(500000))*0.3m;
                            }
                            break;
                        case Const.EnumCategory.Others:
                            if (pIncome <= new decimal(160000))
                            {
                                lIncomeTax = new decimal(0);
                            }
                            else if (pIncome > new decimal(160000) && pIncome <= new decimal(300000))
                            {
                                // Income 200000 is 40000 above the limit, and 10% of that gives
                                // 4000.
                                lIncomeTax = (pIncome - new decimal(160000))*0.1m;
                            }
                            else if (pIncome > new decimal(300000) && pIncome <= new decimal(500000))
                            {
                                // 14000 is 10% of 140000, and 54000 adds 40000.
                                lIncomeTax = new decimal(14000) + (pIncome - new decimal(300000))*0.2m;
                            }
                            else if (pIncome > new decimal(500000))
                            {
                                // Income 600000 gives 54000 plus 30000, which is 84000.
                                lIncomeTax = new decimal(54000) + (pIncome - new decimal(500000))*0.3m;
                            }
                            break;
                    }
					break;
				#endregion
                #region 2010-11
                // 2010-11 widens the 10% slab to 500000 and the 20% slab to 800000.
                case 201011:
					// The exempt limits stay as they were in 2009-10. Only the slab ends move,
					// which is why every fixed sum above them changes.
					switch (pCategory)
					{
						case Const.EnumCategory.SeniorCitizen60:
						case Const.EnumCategory.SeniorCitizen80:
							if(pIncome <= new decimal(240000))
							{
								lIncomeTax = new decimal(0);
							}
							else if(pIncome > new decimal(240000) && pIncome <= new decimal(500000))
							{
								// Income 400000 is 160000 above the limit, and 10% of that gives
								// 16000.
								lIncomeTax = (pIncome - new decimal(240000)) * 0.1m;
							}
							else if(pIncome > new decimal(500000) && pIncome <= new decimal(800000))
							{
								// 26000 is 10% of 260000, and 86000 adds 20% of 300000.
								lIncomeTax = new decimal(26000) + (pIncome - new decimal(500000)) * 0.2m;
							}
							else if(pIncome > new decimal(800000))
							{
								// Income 900000 gives 86000 plus 30% of 100000, which is 116000.
								lIncomeTax = new decimal(86000) + (pIncome - new decimal(800000)) * 0.3m;
							}
							break;
						case Const.EnumCategory.Woman:
							if(pIncome <= new decimal(190000))
							{
								lIncomeTax = new decimal(0);
							}
							else if(pIncome > new decimal(190000) && pIncome <= new decimal(500000))
							{
								// Income 300000 is 110000 above the limit, and 10% of that gives
								// 11000.
								lIncomeTax = (pIncome - new decimal(190000)) * 0.1m;
							}
							else if(pIncome > new decimal(500000) && pIncome <= new decimal(800000))
							{
								// 31000 is 10% of 310000, and 91000 adds 60000.
								lIncomeTax = new decimal(31000) + (pIncome - new decimal(500000)) * 0.2m;
							}
							else if(pIncome > new decimal(800000))
							{
								// Income 900000 gives 91000 plus 30000, which is 121000.
								lIncomeTax = new decimal(91000) + (pIncome - new decimal(800000)) * 0.3m;
							}
						    break;
						case Const.EnumCategory.Others:
                            if (pIncome <= new decimal(160000))
                            {
                                lIncomeTax = new decimal(0);
                            }
                            else if (pIncome > new decimal(160000) && pIncome <= new decimal(500000))
                            {
                                // Income 300000 is 140000 above the limit, and 10% of that gives
                                // 14000.
                                lIncomeTax = (pIncome - new decimal(160000))*0.1m;
                            }
                            else if (pIncome > new decimal(500000) && pIncome <= new decimal(800000))
                            {
                                // 34000 is 10% of 340000, and 94000 adds 60000.
                                lIncomeTax = new decimal(34000)+(pIncome - new decimal(500000))*0.2m;
                            }
                            else if (pIncome > new decimal(800000))
                            {
                                // Income 900000 gives 94000 plus 30000, which is 124000.
                                lIncomeTax = new decimal(94000)+(pIncome - new decimal(800000))*0.3m;
                            }
							break;
					}
					break;
				#endregion
		#region 2011-12
				case 201112:
					switch (pCategory)
	            {
	                // From 2011-12 the two senior groups split. The older group has no 10% slab
	                // and pays nothing up to 500000.
	                case Const.EnumCategory.SeniorCitizen80:
	                    // The >= 0 test means a negative income matches no branch, so the tax
	                    // stays 0.
	                    if (pIncome >= new decimal(0) && pIncome <= new decimal(500000))
	                    {
	                        lIncomeTax = new decimal(0);
	                    }
	                    else if (pIncome > new decimal(500000) && pIncome <= new decimal(800000))
	                    {
	                        // Income 600000 is 100000 above 500000, and 20% of that gives 20000.
	                        lIncomeTax = (pIncome - new decimal(500000))*0.2m;
	                    }
	                    else if (pIncome > new decimal(800000))
	                    {
	                        // 60000 is 20% of the 300000 between 500000 and 800000.
	                        lIncomeTax = new decimal(60000) + (pIncome - new decimal(800000))*0.3m;
	                    }
	                    break;
	                // The younger senior group is exempt up to 250000 and keeps a 10% slab from
	                // there to 500000.
	                case Const.EnumCategory.SeniorCitizen60:
	                    if (pIncome <= new decimal(250000))
	                    {
	                        lIncomeTax = new decimal(0);
	                    }
	                    else if (pIncome > new decimal(250000) && pIncome <= new decimal(500000))
	                    {
	                        // Income 300000 is 50000 above the limit, and 10% of that gives 5000.
	                        lIncomeTax = (pIncome - new decimal(250000))*0.1m;
	                    }
	                    else if (pIncome > new decimal(500000) && pIncome <= new decimal(800000))
	                    {
	                        // 25000 is 10% of 250000, and 85000 adds 60000.
	                        lIncomeTax = new decimal(25000) + (pIncome - new decimal(500000))*0.2m;
	                    }
	                    else if (pIncome > new decimal(800000))
	                    {
	                        // Income 900000 gives 85000 plus 30000, which is 115000.
	                        lIncomeTax = new decimal(85000) + (pIncome - new decimal(800000))*0.3m;
	                    }
	                    break;
	                // The women's limits and fixed sums here match 2010-11 exactly, so 31000 is
	                // 10% of 310000 and 91000 adds 20% of 300000.
	                case Const.EnumCategory.Woman:
	                    if (pIncome <= new decimal(190000))
	                    {
	                        lIncomeTax = new decimal(0);
	                    }
	                    else if (pIncome > new decimal(190000) && pIncome <= new decimal(500000))
	                    {
	                        lIncomeTax = (pIncome - new decimal(190000))*0.1m;
	                    }
	                    else if (pIncome > new decimal(500000) && pIncome <= new decimal(800000))
	                    {
	                        lIncomeTax = new decimal(31000) + (pIncome - new decimal(500000))*0.2m;
	                    }
	                    else if (pIncome > new decimal(800000))
	                    {
	                        lIncomeTax = new decimal(91000) + (pIncome - new decimal(800000))*0.3m;
	                    }
	                    break;
	                // The others' exempt limit rises from 160000 to 180000, while women stay at
	                // 190000.
	                case Const.EnumCategory.Others:
	                    if (pIncome <= new decimal(180000))
	                    {
	                        lIncomeTax = new decimal(0);
	                    }
	                    else if (pIncome > new decimal(180000) && pIncome <= new decimal(500000))
	                    {
	                        // Income 300000 is 120000 above the limit, and 10% of that gives
	                        // 12000.
	                        lIncomeTax = (pIncome - new decimal(180000))*0.1m;
	                    }
	                    else if (pIncome > new decimal(500000) && pIncome <= new decimal(800000))
	                    {
	                        // 32000 is 10% of 320000, and 92000 adds 60000.
	                        lIncomeTax = new decimal(32000) + (pIncome - new decimal(500000))*0.2m;
	                    }
	                    else if (pIncome > new decimal(800000))
	                    {
	                        // Income 900000 gives 92000 plus 30000, which is 122000.
	                        lIncomeTax = new decimal(92000) + (pIncome - new decimal(800000))*0.3m;
	                    }
	                    break;
	            }
	            // This outer break is indented differently from the inner ones, but it still
	            // leaves the year switch.
	            break;
				#endregion
		#region 2012-13
				case 201213:
					switch (pCategory)
						{
							// 2012-13 moves the end of the 20% slab to 1000000.
							case Const.EnumCategory.SeniorCitizen80:
								if (pIncome >= new decimal(0) && pIncome <= new decimal(500000))
								{
									lIncomeTax = new decimal(0);
								}
								else if (pIncome > new decimal(500000) && pIncome <= new decimal(1000000))
								{
									// Income 700000 is 200000 above 500000, and 20% of that gives
									// 40000.
									lIncomeTax = (pIncome - new decimal(500000))*0.2m;
								}
								else if (pIncome > new decimal(1000000))
								{
									// 100000 is 20% of the 500000 between 500000 and 1000000.
									lIncomeTax = new decimal(100000) + (pIncome - new decimal(1000000))*0.3m;
								}
								break;
							case Const.EnumCategory.SeniorCitizen60:
								// Unlike 2011-12, this group also has the >= 0 test. A negative
								// income then keeps the initial 0, the same result the first
								// branch would give.
								if (pIncome >= new decimal(0) && pIncome <= new decimal(250000))
								{
									lIncomeTax = new decimal(0);
								}
								else if (pIncome > new decimal(250000) && pIncome <= new decimal(500000))
								{
									lIncomeTax = (pIncome - new decimal(250000))*0.1m;
								}
								else if (pIncome > new decimal(500000) && pIncome <= new decimal(1000000))
								{
									// 25000 is 10% of the 250000 between 250000 and 500000.
									lIncomeTax = new decimal(25000) + (pIncome - new decimal(500000))*0.2m;
								}
								else if (pIncome > new decimal(1000000))
								{
									// 125000 is 25000 from the 10% slab plus 100000.
									lIncomeTax = new decimal(125000) + (pIncome - new decimal(1000000))*0.3m;
								}
								break;
                            // From 2012-13 women and others share one set of slabs.
                            case Const.EnumCategory.Others:
                            case Const.EnumCategory.Woman:
                                // The shared exempt limit is 200000. That is above the 180000
                                // others had and the 190000 women had in 2011-12.
                                if(pIncome <= new decimal(200000))
                                {
                                    lIncomeTax = new decimal(0);
                                }
                                else if(pIncome > new decimal(200000) && pIncome <= new decimal(500000))
                                {
                                    lIncomeTax = (pIncome - new decimal(200000))*0.1m;
                                }
                                else if(pIncome > new decimal(500000) && pIncome <= new decimal(1000000))
                                {
                                    // 30000 is 10% of the 300000 between 200000 and 500000.
                                    lIncomeTax = new decimal(30000) + (pIncome - new decimal(500000))*0.2m;
                                }
                                else if (pIncome > new decimal(1000000))
                                {
                                    // 130000 is 30000 from the 10% slab plus 100000.
                                    lIncomeTax = new decimal(130000) + (pIncome - new decimal(1000000))*0.3m;
                                }
                                break;
						}
						break;
				#endregion
                #region 2013-14
                // These are the same slabs as 2012-13. The only change is the rebate after the
                // group switch.
                case 201314:
					switch (pCategory)
			                {
			                    case Const.EnumCategory.SeniorCitizen80:
			                        if (pIncome >= new decimal(0) && pIncome <= new decimal(500000))
			                        {
			                            lIncomeTax = new decimal(0);
			                        }
			                        else if (pIncome > new decimal(500000) && pIncome <= new decimal(1000000))
			                        {
			                            lIncomeTax = (pIncome - new decimal(500000))*0.2m;
			                        }
			                        else if (pIncome > new decimal(1000000))
			                        {
			                            // Income 1200000 gives 100000 plus 30% of 200000, which is
			                            // 160000. Being above 500000, it gets no rebate.
			                            lIncomeTax = new decimal(100000) + (pIncome - new decimal(1000000))*0.3m;
			                        }
			                        break;
			                    case Const.EnumCategory.SeniorCitizen60:
			                        if (pIncome >= new decimal(0) && pIncome <= new decimal(250000))
			                        {
			                            lIncomeTax = new decimal(0);
			                        }
			                        else if (pIncome > new decimal(250000) && pIncome <= new decimal(500000))
			                        {
			                            lIncomeTax = (pIncome - new decimal(250000))*0.1m;
			                        }
			                        else if (pIncome > new decimal(500000) && pIncome <= new decimal(1000000))
			                        {
			                            // Income 600000 gives 25000 plus 20000, which is 45000,
			                            // also with no rebate.
			                            lIncomeTax = new decimal(25000) + (pIncome - new decimal(500000))*0.2m;
			                        }
			                        else if (pIncome > new decimal(1000000))
			                        {
			                            lIncomeTax = new decimal(125000) + (pIncome - new decimal(1000000))*0.3m;
			                        }
			                        break;
			                    case Const.EnumCategory.Others:
			                    case Const.EnumCategory.Woman:
			                        if (pIncome <= new decimal(200000))
			                        {
			                            lIncomeTax = new decimal(0);
			                        }
			                        else if (pIncome > new decimal(200000) && pIncome <= new decimal(500000))
			                        {
			                            lIncomeTax = (pIncome - new decimal(200000))*0.1m;
			                        }
			                        else if (pIncome > new decimal(500000) && pIncome <= new decimal(1000000))
			                        {
			                            lIncomeTax = new decimal(30000) + (pIncome - new decimal(500000))*0.2m;
			                        }
			                        else if (pIncome > new decimal(1000000))
			                        {
			                            lIncomeTax = new decimal(130000) + (pIncome - new decimal(1000000))*0.3m;
			                        }
			                        break;
			                }
			            // The rebate is tested on income, not tax, and it never takes the tax
			            // below 0. It sits outside the group switch, so every group gets it. For
			            // others, income 300000 gives 10000 tax, cut to 8000. Income 210000 gives
			            // 1000, cut to 0. Above 500000 nothing is taken off.
			            if (pIncome <= new decimal(500000))
			            {
			                // The test is strict, so a tax of exactly 2000 goes to the else branch
			                // and becomes 0, the same as subtracting it. For the younger seniors,
			                // income 270000 gives 2000, which becomes 0.
			                if (lIncomeTax > new decimal(2000))
			                {
			                    // Because the rebate is tested on income, the result jumps at the
			                    // limit. For others, income 500000 gives 30000, cut to 28000,
			                    // while 500001 gives 30000.2 with nothing taken off.
			                    lIncomeTax = lIncomeTax - new decimal(2000);
			                }
			                else
			                {
			                    // This branch covers taxes from 0 up to 2000. That includes the 0
			                    // of the older senior group, which pays nothing up to 500000, so
			                    // for that group the rebate has no effect.
			                    lIncomeTax = new decimal(0);
			                }
			            }
						break;
				#endregion
            //2014-15 and 2015-16 are same.
                #region 2014-15
                case 201415:
                // 2014-15 and 2015-16 share slabs and the 2000 rebate.
                case 201516:
                    switch (pCategory)
						{
							case Const.EnumCategory.SeniorCitizen80:
								if (pIncome >= new decimal(0) && pIncome <= new decimal(500000))
								{
									lIncomeTax = new decimal(0);
								}
								else if (pIncome > new decimal(500000) && pIncome <= new decimal(1000000))
								{
									lIncomeTax = (pIncome - new decimal(500000))*0.2m;
								}
								else if (pIncome > new decimal(1000000))
								{
									lIncomeTax = new decimal(100000) + (pIncome - new decimal(1000000))*0.3m;
								}
								break;
							case Const.EnumCategory.SeniorCitizen60:
								// The younger senior group's exempt limit rises to 300000, which
								// is 50000 above the 250000 for women and others.
								if (pIncome >= new decimal(0) && pIncome <= new decimal(300000))
								{
									lIncomeTax = new decimal(0);
								}
								else if (pIncome > new decimal(300000) && pIncome <= new decimal(500000))
								{
									// Income 400000 is 100000 above the limit, and 10% of that
									// gives 10000. The rebate below cuts it to 8000.
									lIncomeTax = (pIncome - new decimal(300000))*0.1m;
								}
								else if (pIncome > new decimal(500000) && pIncome <= new decimal(1000000))
								{
									// 20000 is 10% of the 200000 between 300000 and 500000, and
									// 120000 adds 100000.
									lIncomeTax = new decimal(20000) + (pIncome - new decimal(500000))*0.2m;
								}
								else if (pIncome > new decimal(1000000))
								{
									// Income 1200000 gives 120000 plus 30% of 200000, which is
									// 180000.
									lIncomeTax = new decimal(120000) + (pIncome - new decimal(1000000))*0.3m;
								}
								break;
                            case Const.EnumCategory.Others:
						    case Const.EnumCategory.Woman:
                                // Women and others are now exempt up to 250000.
                                if(pIncome <= new decimal(250000))
                                {
                                    lIncomeTax = new decimal(0);
                                }
                                else if(pIncome > new decimal(250000) && pIncome <= new decimal(500000))
                                {
                                    // Income 260000 gives 1000 here, and the rebate below turns it
                                    // into 0.
                                    lIncomeTax = (pIncome - new decimal(250000))*0.1m;
                                }
                                else if(pIncome > new decimal(500000) && pIncome <= new decimal(1000000))
                                {
                                    // 25000 is 10% of 250000, and 125000 adds 100000.
                                    lIncomeTax = new decimal(25000) + (pIncome - new decimal(500000))*0.2m;
                                }
                                else if (pIncome > new decimal(1000000))
                                {
                                    // Income 1200000 gives 125000 plus 60000, which is 185000.
                                    lIncomeTax = new decimal(125000) + (pIncome - new decimal(1000000))*0.3m;
                                }
                                break;
						}
						// For others, income 270000 gives 2000 tax, which becomes 0. Income 400000
						// gives 15000, cut to 13000.
						if (pIncome <= new decimal(500000))
						{
							// The younger senior group at income 500000 has 20000 here, and this
							// step cuts it to 18000.
							if (lIncomeTax > new decimal(2000))
							{
								lIncomeTax = lIncomeTax - new decimal(2000);
							}
							else
							{
								// Any tax from 0 to 2000 ends here as 0, so the rebate never gives
								// a negative result.
								lIncomeTax = new decimal(0);
							}
						}
						break;
				#endregion
                // Any year code not listed, earlier or later than the listed ones, gets these
                // slabs with a rebate of 5000.
                default:
                    switch (pCategory)
                        {
                            case Const.EnumCategory.SeniorCitizen80:
                                if (pIncome >= new decimal(0) && pIncome <= new decimal(500000))
                                {
                                    lIncomeTax = new decimal(0);
                                }
                                else if (pIncome > new decimal(500000) && pIncome <= new decimal(1000000))
                                {
                                    // The default slabs match 2014-15 for every group. Income
                                    // 800000 here gives 300000 at 20%, which is 60000.
                                    lIncomeTax = (pIncome - new decimal(500000))*0.2m;
                                }
                                else if (pIncome > new decimal(1000000))
                                {
                                    lIncomeTax = new decimal(100000) + (pIncome - new decimal(1000000))*0.3m;
                                }
                                break;
                            case Const.EnumCategory.SeniorCitizen60:
                                if (pIncome >= new decimal(0) && pIncome <= new decimal(300000))
                                {
                                    lIncomeTax = new decimal(0);
                                }
                                else if (pIncome > new decimal(300000) && pIncome <= new decimal(500000))
                                {
                                    lIncomeTax = (pIncome - new decimal(300000))*0.1m;
                                }
                                else if (pIncome > new decimal(500000) && pIncome <= new decimal(1000000))
                                {
                                    // 20000 is 10% of the 200000 between 300000 and 500000.
                                    lIncomeTax = new decimal(20000) + (pIncome - new decimal(500000))*0.2m;
                                }
                                else if (pIncome > new decimal(1000000))
                                {
                                    lIncomeTax = new decimal(120000) + (pIncome - new decimal(1000000))*0.3m;
                                }
                                break;
                            case Const.EnumCategory.Others:
                            case Const.EnumCategory.Woman:
                                if (pIncome <= new decimal(250000))
                                {
                                    lIncomeTax = new decimal(0);
                                }
                                else if (pIncome > new decimal(250000) && pIncome <= new decimal(500000))
                                {
                                    lIncomeTax = (pIncome - new decimal(250000))*0.1m;
                                }
                                else if (pIncome > new decimal(500000) && pIncome <= new decimal(1000000))
                                {
                                    // Income 600000 gives 25000 plus 20000, which is 45000. It is
                                    // above 500000, so no rebate follows.
                                    lIncomeTax = new decimal(25000) + (pIncome - new decimal(500000))*0.2m;
                                }
                                else if (pIncome > new decimal(1000000))
                                {
                                    lIncomeTax = new decimal(125000) + (pIncome - new decimal(1000000))*0.3m;
                                }
                                break;
                        }
                        // For others, income 350000 gives 10000 tax, cut to 5000. Income 300000
                        // gives exactly 5000, which the else branch turns into 0.
                        if (pIncome <= new decimal(500000))
                        {
                            // The test is strict again. For the younger seniors, income 500000
                            // gives 20000, cut to 15000, and income 350000 gives exactly 5000,
                            // which becomes 0.
                            if (lIncomeTax > new decimal(5000))
                            {
                                // The jump at the income limit is wider here. For others, income
                                // 500000 gives 25000, cut to 20000, while 500001 gives 25000.2.
                                lIncomeTax = lIncomeTax - new decimal(5000);
                            }
                            else
                            {
                                lIncomeTax = new decimal(0);
                            }
                        }
                        break;
			}

			// Every path reaches this single return, including the one for a category no case
			// matched.
			return lIncomeTax;
		}

		/// <summary>
		/// Surcharge on the slab tax passed in. Income decides whether it applies and the tax
		/// decides how much. It is a flat 10% before 2009-10 and nothing from 2009-10 to 2012-13.
		/// After that it has a cap tied to the income above the limit.
		/// </summary>
		public static decimal CalculateSurcharge(int pFinYear, decimal pIncome, decimal pIncomeTax)
		{
			// This stays 0 for an income at or below the year's limit, and for every 2009-10 to
			// 2012-13 code.
			decimal lSurcharge = new decimal(0);

			switch (pFinYear)
			{
                #region upto 2008-09
                case 200506:
                case 200607:
                case 200708:
                case 200809:
                    // Only income strictly above 1000000 counts, and there is no cap. An income
                    // just over the limit pays 10% of its whole tax.
                    if (pIncome > new decimal(1000000))
                    {
                        // In 2008-09, others with income 1200000 have a slab tax of 265000, so the
                        // surcharge is 26500.
                        lSurcharge = pIncomeTax * 0.1m;
                    }
                    break;
			    #endregion
                #region 2009-10 to 2012-13
                case 200910:
	                case 201011:
	                case 201112:
	                case 201213:
	                    // These four codes ignore both income and tax and always give 0.
	                    lSurcharge = new decimal(0);
	                    break;
	                #endregion
                #region 2013-14
	                case 201314:
	                    // From 2013-14 the surcharge starts only above 10000000.
	                    if (pIncome > new decimal(10000000))
	                    {
	                        decimal excess_income, excess_tax, marginal_relief;
	                        // The cap is 70% of the income above the limit: 30% of that excess is
	                        // taken as the extra slab tax, and the rest is the most the surcharge
	                        // may take.
	                        excess_income = pIncome - new decimal(10000000);
	                        excess_tax = excess_income*0.3m;
	                        // For income 10200000, excess_income is 200000, excess_tax is 60000
	                        // and marginal_relief is 140000.
	                        marginal_relief = excess_income - excess_tax;
	                        // This is 10% of whatever tax the caller passes. The tax is not worked
	                        // out again from income here.
	                        decimal surcharge_higher = pIncomeTax*0.1m;
	                        // For others, income 10100000 gives 2860000 tax. 10% of that is
	                        // 286000, but 70% of the 100000 excess is 70000, so the surcharge is
	                        // 70000.
	                        if (marginal_relief < surcharge_higher)
	                        {
	                            lSurcharge = marginal_relief;
	                        }
	                        else
	                        {
	                            // When the two amounts are equal, this branch takes
	                            // surcharge_higher, which is the same amount.
	                            lSurcharge = surcharge_higher;
	                        }
	                    }
	                    break;
	                #endregion
                #region 2014-15 and 2015-16
                case 201415:
                case 201516:
                    // The test is strict, so an income of exactly 10000000 pays no surcharge.
                    if (pIncome > new decimal(10000000))
                    {
                        decimal excess_income, excess_tax, marginal_relief;
                        excess_income = pIncome - new decimal(10000000);
                        excess_tax = excess_income * 0.3m;
                        marginal_relief = excess_income - excess_tax;
                        // This is the same cap at 12%. For others, income 20000000 gives 5825000
                        // tax. 12% is 699000, which is below the 7000000 cap, so the full 699000
                        // applies.
                        decimal surcharge_higher = pIncomeTax * 0.12m;
                        // For others, income 10100000 gives 2855000 tax. 12% of that is 342600,
                        // which is above the 70000 cap, so 70000 is taken.
                        if (marginal_relief < surcharge_higher)
                        {
                            lSurcharge = marginal_relief;
                        }
                        else
                        {
                            lSurcharge = surcharge_higher;
                        }
                    }
	                break;
			    #endregion
                default:
                    // This is the same 10000000 limit as the listed years after 2012-13.
                    if (pIncome > new decimal(10000000))
                    {
                        decimal excess_income, excess_tax, marginal_relief;
                        excess_income = pIncome - new decimal(10000000);
                        excess_tax = excess_income * 0.3m;
                        marginal_relief = excess_income - excess_tax;
                        // This is the same cap at 15%, for every year code not listed, including
                        // codes earlier than 2005-06.
                        decimal surcharge_higher = pIncomeTax * 0.15m;
                        // For others, income 10050000 gives 2840000 tax. 15% of that is 426000,
                        // but the cap on the 50000 excess is 35000, so the surcharge is 35000.
                        if (marginal_relief < surcharge_higher)
                        {
                            lSurcharge = marginal_relief;
                        }
                        else
                        {
                            lSurcharge = surcharge_higher;
                        }
                    }
	                break;
			}

			// The result is unrounded, like the tax passed in.
			return lSurcharge;
		}

		/// <summary>
		/// The cess is a flat share of the amount passed in: 2% for 2006-07 and 3% for every other
		/// code, 2005-06 included. For example, 50000 gives 1500.
		/// </summary>
		public static decimal CalculateCess(int pFinYear, decimal pAmount)
		{
			decimal lCess = new decimal(0);

			// Only the exact code 200607 gets 2%. Every other int, whether a listed code or not,
			// gets 3%.
			if (pFinYear == 200607)
			{
				// An amount of 50000 gives 1000 here.
				lCess = pAmount * 0.02m;
			}
			else
			{
				// A zero amount gives 0, and a negative amount gives a negative cess, since
				// nothing checks the sign.
				lCess = pAmount * 0.03m;
			}

			return lCess;
		}

		/// <summary>
		/// Yearly deduction ceiling for the given year code.
		/// </summary>
		public static decimal GetCapter6ALimit(int pFinYear)
		{
            // The starting 0 is replaced on both branches, so it is never returned. The ceiling
            // depends only on the year code, not on group or income.
            decimal lLimit = new decimal(0);
            // Year codes compare in date order because the start year leads. Every code up to
            // 201314, including earlier years, gets 100000, and every later code gets 150000.
            if (pFinYear <= 201314)
            {
                // Any int compares here as a plain number, so a code not built as start year plus
                // end digits, such as 2014, also gets 100000.
                lLimit = new decimal(100000);
            }
            else
            {
                lLimit = new decimal(150000);
            }

		    // The value is a whole amount, with no fraction, on both branches.
		    return lLimit;
		}

    }
}
