using System;

namespace RevitInteractionContracts.LightModels
{
    [Serializable]
    public class CW_SpatialElementLight : CW_ElementLight
    {
        public string Number { get; set; }
    }
}
