' Empty class whose namespace ClLangu reads to find the default namespace.
Namespace MyNamespace
    Friend Class [MyClass]
    End Class
End Namespace
