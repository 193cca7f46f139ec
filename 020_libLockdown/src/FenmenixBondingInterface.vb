''' <summary>
''' Imports the vendor's bond file: each line creates, updates or cancels a resident's bond under
''' the default bond agency, as GenericBonding1Interface does. The code base holds no other
''' layout for this vendor's bond lines.
''' </summary>
Public Class FenmenixBondingInterface
    Inherits GenericBonding1Interface
End Class
