/// <summary>
/// Signature for notification callbacks; e carries the NotifyEventArgs payload.
/// </summary>
public delegate void NotifyEventHandler(object sender, NotifyEventArgs e);
