Friend Class GeneratorOptions
End Class
