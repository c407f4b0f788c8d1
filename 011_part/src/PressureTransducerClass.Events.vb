Imports Engine

Partial Public Class PressureTransducerClass
    Inherits ConfiguratorProject
#Region "Constants"

#End Region

#Region "Parameters"
#End Region

#Region "Macro Variables"


#End Region

#Region "Pressure Transducer Events"

#Region "Field Events"
    ''' <summary>
    ''' Only a switch to True clears anything; switching back to False leaves the three text fields
    ''' empty, because no earlier values are kept to restore.
    ''' </summary>
    Sub IsCustom_ValueChanged(ByVal OldValue As Object, ByVal NewValue As Object)
        ' Reads the field's current Value rather than the NewValue argument, so both OldValue and
        ' NewValue go unused.
        If IsCustom.Value = True Then
            xPN.Value = ""
            xDescription.Value = ""
            xSupplier.Value = ""
        End If
    End Sub


#End Region

#Region "Page Events"
    ''' <summary>
    ''' With an empty body, loading the options page changes no field values.
    ''' </summary>
    Sub xPageOptions_OnLoadPage()
    End Sub


#Region "HTML Report Events"

#End Region
#End Region


    Sub Me_OnCodify()

    End Sub

#End Region

End Class
