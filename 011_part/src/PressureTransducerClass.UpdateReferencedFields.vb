Imports CalsaNexInterfaces
Imports CalsaNexInterfaces.configuratorPlugIns
Imports MPCXMLBase

Partial Public Class PressureTransducerClass
    Inherits Engine.ConfiguratorProject

    ''' <summary>
    ''' Wired through Handles, so it runs on every inherited OnUpdateSQLs raise without any explicit
    ''' AddHandler call.
    ''' </summary>
    Private Sub Me_UpdateReferencedFields() Handles Me.OnUpdateSQLs

    End Sub
End Class
