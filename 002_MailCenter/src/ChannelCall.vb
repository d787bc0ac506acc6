''' <summary>
''' Runs a blocking WCF channel call with no synchronization context on the calling thread. Mono's
''' HTTP channel may finish a request through a callback posted to the caller's context; from the UI
''' thread that callback would wait for the very thread that is blocked in the call.
''' </summary>
Friend Module ChannelCall
    Function WithoutSyncContext(Of T)(ByVal channelCall As Func(Of T)) As T
        Dim context As Threading.SynchronizationContext = Threading.SynchronizationContext.Current
        Threading.SynchronizationContext.SetSynchronizationContext(Nothing)
        Try
            Return channelCall()
        Finally
            Threading.SynchronizationContext.SetSynchronizationContext(context)
        End Try
    End Function
End Module
