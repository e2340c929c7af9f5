/*
 * A component whose Dispose override performs no cleanup of its own.
 */
using System.ComponentModel;

public class Component1 : Component
{
    protected override void Dispose(bool disposing)
    {
    }
}
