' Stands in for the BisplSobmSCard smart-card reader library (a COM component: SCard and its class
' SCardClass), holding only the members POS VelraTec calls. There is no card reader here, so no
' card is ever inserted: IsCardInserted and PinVerify return False, and reading or decrypting card
' data raises an error instead of returning anything.
Namespace BisplSobmSCard

    ' SCard is a class rather than an interface because two files import it (Imports
    ' BisplSobmSCard.SCard), which Visual Basic allows for classes only.
    Public MustInherit Class SCard
        Public MustOverride Property SecurityCode() As String
        Public MustOverride Property SecCode() As String
        Public MustOverride Property PinNo() As String
        Public MustOverride Property Key() As Integer
        Public MustOverride Sub Connect()
        Public MustOverride Sub Disconnect()
        Public MustOverride Function IsCardInserted() As Boolean
        Public MustOverride Function PinVerify() As Boolean
        Public MustOverride Function ReadData(ByVal Offset As Integer, ByVal Length As Integer) As String
        Public MustOverride Function DecryptData(ByVal Data As String) As String
    End Class

    Public Class SCardClass
        Inherits SCard

        Private Connected As Boolean

        Public Overrides Property SecurityCode() As String
        Public Overrides Property SecCode() As String
        Public Overrides Property PinNo() As String
        Public Overrides Property Key() As Integer

        ' Opens a session with the reader; with no card inserted there is nothing to talk to yet.
        Public Overrides Sub Connect()
            Connected = True
        End Sub

        Public Overrides Sub Disconnect()
            Connected = False
        End Sub

        Public Overrides Function IsCardInserted() As Boolean
            Return False
        End Function

        ' The PIN is checked by the card, so with no card it cannot be verified.
        Public Overrides Function PinVerify() As Boolean
            Return IsCardInserted()
        End Function

        Public Overrides Function ReadData(ByVal Offset As Integer, ByVal Length As Integer) As String
            Throw New InvalidOperationException(NoCardMessage())
        End Function

        ' Decrypting uses the card session's key, so it needs the card too.
        Public Overrides Function DecryptData(ByVal Data As String) As String
            Throw New InvalidOperationException(NoCardMessage())
        End Function

        Private Function NoCardMessage() As String
            If Connected Then Return "No smart card is inserted in the reader."
            Return "The smart-card reader is not connected."
        End Function
    End Class

End Namespace

' Five files import Interop.BisplSobmSCard (the name of the COM interop assembly) without using
' anything through it; the namespace needs a type in it to be seen from another assembly.
Namespace Interop.BisplSobmSCard
    Friend Module InteropNamespace
    End Module
End Namespace
