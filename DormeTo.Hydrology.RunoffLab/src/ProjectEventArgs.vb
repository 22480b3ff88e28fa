''' <summary>
''' Handler signature for events that pass a sender and a RunoffEventArgs.ProjectEventArgs.
''' </summary>
Friend Delegate Sub ProjectEventDelegate(ByVal sender As Object, ByVal e As RunoffEventArgs.ProjectEventArgs)
