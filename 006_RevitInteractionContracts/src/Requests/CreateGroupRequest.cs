using System.Collections.Generic;
using System.Windows.Media.Media3D;
using RevitInteractionContracts.Models;

namespace RevitInteractionContracts.Requests
{
    public class CreateGroupRequest
    {
        public string GroupTypeId { get; set; }
        public Point3D Location { get; set; }
        public double Rotation { get; set; }
        public IEnumerable<CW_Parameter> Parameters { get; set; }
        public int LevelId { get; set; }
    }
}
