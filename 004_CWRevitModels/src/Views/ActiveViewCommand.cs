/*
 * Command data naming, by unique id, the view to make active.
 */
namespace CW_Revit.Models.Views
{
    /// <summary>
    /// ActiveViewCommand
    /// </summary>
    public class ActiveViewCommand
    {
        public string UniqueId { get; set; }
    }
}
