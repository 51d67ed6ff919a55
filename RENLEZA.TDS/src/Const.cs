/*
 * Defines a category enumeration with explicit integer values one through four.
 */
namespace RENLEZA.TDS
{
    public class Const
    {
        public enum EnumCategory
        {
            /// <summary>
            /// Starting at 1 leaves the default value zero without a named member.
            /// </summary>
            Others = 1,
            Woman = 2,
            SeniorCitizen60 = 3,
            SeniorCitizen80 = 4
        }

	}
}
