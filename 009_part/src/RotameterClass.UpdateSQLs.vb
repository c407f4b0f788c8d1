Imports CalsaNexInterfaces
Imports Engine

Partial Public Class RotameterClass
    Inherits ConfiguratorProject

#Region " Обработка изменения полей "

    ''' <summary>
    ''' Handles this project's OnUpdateSQLs event; the empty body leaves all fields unchanged.
    ''' </summary>
    Private Sub Me_UpdateReferencedFields() Handles Me.OnUpdateSQLs
    End Sub

#End Region

End Class
