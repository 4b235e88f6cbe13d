' The POS forms' designers name this text box BISPLTextBox; it is DORDETIXTextBox under that name,
' so its constructor's licence check, key filtering and colours apply unchanged.
Public Class BISPLTextBox
    Inherits DORDETIXTextBox

End Class
