/// <summary>
/// Signature for notification callbacks; e carries the NotifyEventArgs payload.
/// </summary>
public delegate void NotifyEventHandler(object sender, NotifyEventArgs e);

/// <summary>
/// The payload of a notification; it carries nothing beyond EventArgs.
/// </summary>
public class NotifyEventArgs : System.EventArgs
{
}
