' Declares the handler signature taking a sender and StatoSerieEventArgs.
Imports DormeTo.Stat.Enums
Namespace Delegates

    Public Delegate Sub StatoSerieDelegate(ByVal sender As Object, ByVal e As DormeTo.Stat.StatEventArgs.StatoSerieEventArgs)

End Namespace
