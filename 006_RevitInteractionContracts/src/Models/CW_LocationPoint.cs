/*
 * Serializable point location that holds a WPF Point3D together with a rotation stored as a
 * double.
 */
using System;
using System.Runtime.CompilerServices;
using System.Windows.Media.Media3D;

namespace RevitInteractionContracts.Models
{
#pragma warning disable CS0612 // Type or member is obsolete
    [Serializable]
    public class CW_LocationPoint : CW_Location
    {
        public Point3D Point { get; set; }
        public double Rotation { get; set; }
    }
#pragma warning restore CS0612 // Type or member is obsolete
}
