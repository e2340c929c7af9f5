using System;
using Microsoft.CompactFramework.Design;
using System.Windows.Forms;

namespace TransparentControl
{
    [DesktopCompatible(true)]
    public partial class TransparentControlBase : Control
    {
        // Shows the text in the designer only; at run time the control paints its text itself.
        private Label textLabel;
        private CursorManager cursorManager;
        // The parent whose Move event MoveHandler is subscribed to.
        private Control movedParent;

        /// <summary>
        /// Empty on purpose so no background is painted, leaving the control borderless and
        /// see-through.
        /// </summary>
        protected override void OnPaintBackground(PaintEventArgs e)
        {
            //不显示背影 无边框透明
        }

        protected override void OnTextChanged(EventArgs e)
        {
            base.OnTextChanged(e);
            Invalidate();
            // The label may not exist yet when Text is first set.
            if (textLabel != null)
            {
                textLabel.Text = Text;
            }
        }

        protected override void OnParentChanged(EventArgs e)
        {
            base.OnParentChanged(e);

            // Leaves the old parent's Move event before following the new parent's.
            if (movedParent != null)
            {
                movedParent.Move -= MoveHandler;
            }
            movedParent = Parent;
            if (Parent != null)
            {
                Parent.Move += MoveHandler;
                System.ComponentModel.ISite site = Site;
                // Site is only set at design time, so the cursor manager is created only in the
                // designer.
                if (site != null)
                {
                    // host is used without a null check; the designer host service is expected to
                    // be present.
                    System.ComponentModel.Design.IDesignerHost host = (System.ComponentModel.Design.IDesignerHost)site.GetService(typeof(System.ComponentModel.Design.IDesignerHost));

                    System.ComponentModel.Design.ISelectionService selectionService = (System.ComponentModel.Design.ISelectionService)site.GetService(typeof(System.ComponentModel.Design.ISelectionService));

                    cursorManager = new CursorManager(selectionService, host.RootComponentClassName, this);
                    textLabel = new Label();
                    textLabel.Text = Text;
                    Controls.Add(textLabel);
                }
            }
        }

        private void MoveHandler(object sender, EventArgs e)
        {
            // What the control covers of its parent's background has moved with the parent.
            Invalidate();
        }
    }
}
