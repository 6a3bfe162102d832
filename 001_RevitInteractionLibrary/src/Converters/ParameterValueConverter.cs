using System;
using System.Globalization;
using System.Windows.Data;
using Autodesk.Revit.DB;

namespace RevitInteractionLibrary.Converters
{
    /// <summary>
    /// Turns a Revit Parameter into a display value, converting lengths from feet to millimetres.
    /// </summary>
    public class ParameterValueConverter : IValueConverter
    {
        public object Convert(object value, Type targetType, object parameter, CultureInfo culture)
        {
            if(value is Parameter parameter1)
            {
                switch(parameter1.StorageType)
                {
                    case StorageType.Integer:
                        return parameter1.AsInteger();
                    case StorageType.Double:
                        var val = parameter1.AsDouble();
                        if(parameter1.Definition.ParameterType == ParameterType.Length)
                            return Math.Round(val * 304.8, 1);
                        return val;
                    case StorageType.String:
                        return parameter1.AsString();
                    case StorageType.ElementId:
                        // ElementId values are shown as Revit's formatted text, not the raw id.
                        return parameter1.AsValueString();
                    default:
                        return string.Empty;
                }
            }

            return string.Empty;
        }

        public object ConvertBack(object value, Type targetType, object parameter, CultureInfo culture)
        {
            // The converter parameter, when it is a Parameter, takes precedence over the bound
            // value.
            if(parameter is Parameter parameters)
            {
                return parameters;
            }

            if(value is Parameter parameter2)
            {
                return parameter2;
            }

            return null;
        }
    }
}
