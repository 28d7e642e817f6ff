Namespace My

    Partial Friend Class MyApplication

        ' Form1_Load closes the splash screen through Invoke on its own thread.
        Public Delegate Sub Disposedelegate()

    End Class

End Namespace
