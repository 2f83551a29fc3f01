Friend Class WorkerState
End Class
