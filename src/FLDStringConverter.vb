' Supplies the property grid with a drop-down built from the sTyp array, which MHTextMulti fills
' with its five button modes. The list is offered but not exclusive, so other text may still be
' entered.
Imports System.ComponentModel

Public Class FLDStringConverter
    Inherits StringConverter
    Private Shared defaultFLD1 As StandardValuesCollection = New StandardValuesCollection(sTyp)

    Public Overrides Function GetStandardValues(ByVal context As ITypeDescriptorContext) As StandardValuesCollection
        Return defaultFLD1
    End Function

    Public Overrides Function GetStandardValuesExclusive(ByVal context As ITypeDescriptorContext) As Boolean
        Return False
    End Function

    Public Overrides Function GetStandardValuesSupported(ByVal context As ITypeDescriptorContext) As Boolean
        Return True
    End Function
End Class
