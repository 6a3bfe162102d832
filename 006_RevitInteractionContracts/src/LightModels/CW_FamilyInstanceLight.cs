using System;

namespace RevitInteractionContracts.LightModels
{
    [Serializable]
    public class CW_FamilyInstanceLight : CW_ElementLight
    {
        public string SymbolUniqueId { get; set; }
    }
}
