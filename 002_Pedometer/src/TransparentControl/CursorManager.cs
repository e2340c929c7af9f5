using System.ComponentModel.Design;
using System.Windows.Forms;

namespace TransparentControl
{
    /// <summary>
    /// The designer's cursor for a control: the move cursor while the control is selected, the
    /// default one while the form itself or another control is.
    /// </summary>
    public class CursorManager
    {
        public CursorManager(ISelectionService selectionService, string rootComponentClassName, Control control)
        {
            selectionService.SelectionChanged += delegate
            {
                object primary = selectionService.PrimarySelection;
                bool root = primary != null && primary.GetType().FullName == rootComponentClassName;
                control.Cursor = !root && selectionService.GetComponentSelected(control) ? Cursors.SizeAll : Cursors.Default;
            };
        }
    }
}
