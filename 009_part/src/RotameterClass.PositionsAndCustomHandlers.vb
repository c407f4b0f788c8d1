Imports System.Math
Imports Engine
Imports VB = Microsoft.VisualBasic


Partial Public Class RotameterClass
    Inherits ConfiguratorProject

    ''' <summary>
    ''' Any count other than 4, such as 3 or 0, takes the Else branch, so the custom choice stays
    ''' checked and out of reach there.
    ''' </summary>
    Public Sub xPositions_ValueChanged(ByVal OldValue As Object, ByVal NewValue As Object)
        If xPositions.Value = 4 Then
            ' A part number that is already entered keeps the current custom value; only a null or
            ' empty one unchecks it.
            If String.IsNullOrEmpty(xPN.ValueAsText) Then IsCustom.Value = False
            IsCustom.Visible = True
        Else
            If Not (xPositions.Value = 4) Then
                IsCustom.Value = True
                IsCustom.Visible = False
            End If
        End If
    End Sub
    Public Sub IsCustom_ValueChanged(ByVal OldValue As Object, ByVal NewValue As Object)
        ' Setting the flag back to False restores nothing, so the cleared part fields stay empty.
        If IsCustom.Value = True Then
            xPN.Value = ""
            xDescription.Value = ""
            xSupplier.Value = ""
        End If
    End Sub
    Public Sub xPageOptions_OnLoadPage()
    End Sub
    Public Sub Me_OnCodify()

    End Sub
End Class
