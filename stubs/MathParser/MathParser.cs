// Plain replacement of the math parser used by the add-in: Value evaluates Expression with
// System.Data.DataTable.Compute. Numbers are written with a point as decimal separator (the callers
// turn commas into points before handing the text over).
using System;
using System.Data;
using System.Globalization;

namespace Bestcode.MathParser
{
    public class MathParser
    {
        public string Expression { get; set; }

        /// <summary>The value of Expression, e.g. "2*3.5" gives 7; an empty expression gives 0. Throws
        /// when the text is not an arithmetic expression.</summary>
        public double Value
        {
            get
            {
                if (string.IsNullOrWhiteSpace(Expression)) return 0;
                object result = new DataTable().Compute(Expression, string.Empty);
                if (result == null || result is DBNull)
                    throw new FormatException("The expression \"" + Expression + "\" has no value.");
                return Convert.ToDouble(result, CultureInfo.InvariantCulture);
            }
        }
    }
}
