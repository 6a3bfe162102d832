/*
 * Decides whether two definitions, a parameter and a definition, or two parameters refer to the
 * same parameter: internal ones by element id, shared or external ones by GUID.
 */
using RevitInteractionContracts.Models;

namespace CW_API.Utilities
{
    public class ParameterUtils
    {
        /// <summary>
        /// Both definitions must be of the same kind, so an internal and an external definition
        /// never match. The static Equals call treats two null Ids as equal, and otherwise compares
        /// by CW_ElementId.IntegerValue.
        /// </summary>
        public static bool CheckIfParameterIdsMatch(CW_Definition cwDefintion1, CW_Definition cwDefintion2)
        {
            //internal parameters
            if (cwDefintion1 is CW_InternalDefinition id1 && cwDefintion2 is CW_InternalDefinition id2) return Equals(id1.Id, id2.Id);
            //external parameters
            if (cwDefintion1 is CW_ExternalDefinition ed1 && cwDefintion2 is CW_ExternalDefinition ed2) return ed1.GUID == ed2.GUID;

            return false;
        }

        /// <summary>
        /// The parameter's IsShared flag picks the comparison: a shared parameter matches only an
        /// external definition, by GUID, and a non-shared one only an internal definition, by Id.
        /// </summary>
        public static bool CheckIfParameterIdsMatch(CW_Parameter cwParameter, CW_Definition cwDefinition)
        {
            //internal parameters
            if (!cwParameter.IsShared && cwDefinition is CW_InternalDefinition internalDefinition) return Equals(cwParameter.Id, internalDefinition.Id);
            //external parameters
            if (cwParameter.IsShared && cwDefinition is CW_ExternalDefinition externalDefinition) return cwParameter.GUID == externalDefinition.GUID;

            return false;
        }

        /// <summary>
        /// A shared and a non-shared parameter never match, even if their Ids are equal.
        /// </summary>
        public bool CheckIfParameterIdsMatch(CW_Parameter cwParameter1, CW_Parameter cwParameter2)
        {
            //internal parameters
            if (!cwParameter1.IsShared && !cwParameter2.IsShared) return Equals(cwParameter1.Id, cwParameter2.Id);
            //external parameters
            if (cwParameter1.IsShared && cwParameter2.IsShared) return cwParameter1.GUID == cwParameter2.GUID;

            return false;
        }
    }
}
