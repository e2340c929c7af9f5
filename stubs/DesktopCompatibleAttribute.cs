// Stand-in for the Compact Framework's designer attribute
// Microsoft.CompactFramework.Design.DesktopCompatibleAttribute: it only marks a class.
using System;

namespace Microsoft.CompactFramework.Design
{
    [AttributeUsage(AttributeTargets.Class)]
    public sealed class DesktopCompatibleAttribute : Attribute
    {
        public DesktopCompatibleAttribute(bool desktopCompatible)
        {
        }
    }
}
