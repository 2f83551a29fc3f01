Friend Class PingMonitor
End Class
