''' <summary>
''' Handler signature for events that pass a sender and a
''' RunoffEventArgs.InsiemeModificatoEventArgs.
''' </summary>
Friend Delegate Sub InsiemeModificatoDelegate(ByVal sender As Object, ByVal e As RunoffEventArgs.InsiemeModificatoEventArgs)
