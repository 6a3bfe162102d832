namespace CW_Revit.Models.Views
{
    /// <summary>
    /// ZoomToElementCommand
    /// </summary>
    public class ZoomToElementCommand
    {

        /// <summary>
        /// Active document title.
        /// </summary>
        public string DocumentTitle { get; set; }

        /// <summary>
        /// Source element document unique id.
        /// </summary>
        public string ElementUniqueId { get; set; }

        /// <summary>
        /// Zoom distance.
        /// </summary>
        public int ZoomDistance { get; set; }
    }
}
