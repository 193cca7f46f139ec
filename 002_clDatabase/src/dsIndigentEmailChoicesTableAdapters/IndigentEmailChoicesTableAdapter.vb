Option Strict Off
Option Explicit On

Namespace dsIndigentEmailChoicesTableAdapters

    '''<summary>
    '''Represents the connection and commands used to retrieve and save the IndigentEmailChoices table.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class IndigentEmailChoicesTableAdapter
        Inherits TableAdapterBase(Of dsIndigentEmailChoices.IndigentEmailChoicesDataTable)

        Public Sub New()
            MyBase.New("IndigentEmailChoices", "IndigentEmailChoiceID", True, _
                "IndigentEmailChoiceID Int, ResidentGUID UniqueIdentifier, ChoseEmail Bit, " & _
                "ChoiceDate DateTime, EffectiveDate DateTime")
        End Sub
    End Class

End Namespace
