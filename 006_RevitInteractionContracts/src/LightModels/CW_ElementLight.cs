using System;
using RevitInteractionContracts.Models;

namespace RevitInteractionContracts.LightModels
{
    /// <summary>
    /// Shared fields of every light model: plain ids instead of CW_ElementId objects.
    /// </summary>
    [Serializable]
    public class CW_ElementLight
    {
        public int Id { get; set; }
        public string UniqueId { get; set; }
        public string Name { get; set; }
        public int LevelId { get; set; }
        public int CategoryId { get; set; }
        public string DocumentTitle { get; set; }
        public bool Pinned { get; set; }
        public CW_Location Location { get; set; }
    }
}
