' Declares a class RECT, with no fields or methods, inside the SafeNativeMethods namespace.
Imports System.Data.SqlClient
Imports System.IO.Ports
Imports System.Data.Common
Imports MMVARILib
Imports System.Management
Imports System.Security.Cryptography

Namespace SafeNativeMethods
''' <summary>
''' Being empty, an instance of RECT holds no data.
''' </summary>
Class RECT
End Class
End Namespace
