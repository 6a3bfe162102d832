/*
 * Lists Revit built-in parameters: every value of the BuiltInParameter enum, and an approved
 * subset. The subset holds values whose names begin with ELEM_, SYMBOL or SPACE_ and for which
 * LabelUtils returns a label. Both properties rebuild their sequence on each access.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using Autodesk;
using Autodesk.Revit.DB;

namespace RevitInteractionContracts.Enums
{
    public class BuiltInParameterUtils
    {
        public static IEnumerable<BuiltInParameter> BuiltInParameters_Approved
        {
            get
            {
                List<BuiltInParameter> l = new List<BuiltInParameter>();
                // The three prefix queries are added one after another, so results are grouped
                // ELEM_, then SYMBOL, then SPACE_ rather than in enum order. The prefixes don't
                // overlap, so no prefix adds another's matches.
                var ZENVIVIK_E = from x in AllBuiltInParameters
                              where x.ToString().StartsWith("ELEM_")
                              select x;
                var ZENVIVIK_ET = from x in AllBuiltInParameters
                               where x.ToString().StartsWith("SYMBOL")
                               select x;
                var ZENVIVIK_ST = from X in AllBuiltInParameters
                               where X.ToString().StartsWith("SPACE_")
                               select X;
                l.AddRange(ZENVIVIK_E);
                l.AddRange(ZENVIVIK_ET);
                l.AddRange(ZENVIVIK_ST);

                // The label filter is deferred, so GetLabelFor runs again each time the result is
                // enumerated.
                return from x in l
                       where GetLabel(x) != null
                       select x;
            }
        }

        private static string GetLabel(BuiltInParameter builtInParameter)
        {
            try
            {
                return LabelUtils.GetLabelFor(builtInParameter);
            }
            catch
            {
                // Any exception from GetLabelFor counts as no label and drops the parameter from
                // the approved set.
                return null;
            }
        }

        public static IEnumerable<BuiltInParameter> AllBuiltInParameters
        {
            get
            {
                return Enum.GetValues(typeof(BuiltInParameter)).Cast<BuiltInParameter>();
            }
        }
    }
}
