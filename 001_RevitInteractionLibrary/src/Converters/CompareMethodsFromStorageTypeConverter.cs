/*
 * Gives a WPF binding the comparison types that fit a Revit parameter's storage type, taken from
 * the CompareTypeUtils lists. The conversion only runs one way.
 */
using System;
using System.Globalization;
using System.Windows.Data;
using Autodesk.Revit.DB;
using RevitInteractionContracts.Enums;

namespace RevitInteractionLibrary.Converters
{
    public class CompareMethodsFromStorageTypeConverter : IValueConverter
    {
        public object Convert(object value, Type targetType, object parameter, CultureInfo culture)
        {
            if(value is StorageType storageType)
            {
                switch(storageType)
                {
                    // Integer and Double both map to the same numeric list, so integer and real
                    // parameters offer the same comparisons.
                    case StorageType.Integer:
                        return CompareTypeUtils.NumericCompareTypes;
                    case StorageType.Double:
                        return CompareTypeUtils.NumericCompareTypes;
                    case StorageType.String:
                        return CompareTypeUtils.StringCompareTypes;
                    case StorageType.ElementId:
                        return CompareTypeUtils.ElementIdCompareTypes;
                }
            }

            // StorageType.None and any value that is not a StorageType, null included, give null.
            return null;
        }

        public object ConvertBack(object value, Type targetType, object parameter, CultureInfo culture)
        {
            throw new NotSupportedException();
        }
    }
}
