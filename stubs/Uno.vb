'' Stand-in for the OpenOffice CLI type unoidl.com.sun.star.uno.XComponentContext, which the
'' converter forms only declare as a field type.
Namespace unoidl.com.sun.star.uno

    Public Interface XComponentContext
    End Interface

End Namespace
