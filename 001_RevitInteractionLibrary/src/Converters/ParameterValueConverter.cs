/*
 * Turns a Revit Parameter into a value a WPF binding can show, picking the read method by storage
 * type. The object it returns may therefore be an int, a double or a string.
 */
using System;
using System.Globalization;
using System.Windows.Data;
using Autodesk.Revit.DB;

namespace RevitInteractionLibrary.Converters
{
    public class ParameterValueConverter : IValueConverter
    {
        public object Convert(object value, Type targetType, object parameter, CultureInfo culture)
        {
            if(value is Parameter revitParameter)
            {
                switch(revitParameter.StorageType)
                {
                    case StorageType.Integer:
                        return revitParameter.AsInteger();
                    case StorageType.Double:
                        var val = revitParameter.AsDouble();
                        // Revit stores lengths in feet, and multiplying by 304.8 gives millimetres
                        // rounded to one decimal: 3.2808 becomes 999.98784, then 1000.0. Other
                        // doubles pass through unrounded.
                        if(revitParameter.Definition.ParameterType == ParameterType.Length)
                            return Math.Round(val * 304.8, 1);
                        return val;
                    case StorageType.String:
                        return revitParameter.AsString();
                    case StorageType.ElementId:
                        // ElementId values come back as Revit's value string rather than as the id
                        // number.
                        return revitParameter.AsValueString();
                    default:
                        return string.Empty;
                }
            }

            return string.Empty;
        }

        public object ConvertBack(object value, Type targetType, object parameter, CultureInfo culture)
        {
            // A Parameter passed as the converter parameter wins over the bound value. The
            // Parameter object itself is returned, not the edited value.
            if(parameter is Parameter converterParameter)
            {
                return converterParameter;
            }

            if(value is Parameter boundParameter)
            {
                return boundParameter;
            }

            return null;
        }
    }
}
