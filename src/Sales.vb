<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class Sales
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Button18 As System.Windows.Forms.Button
    Friend WithEvents Button17 As System.Windows.Forms.Button

    ''' <summary>
    ''' Dim at class level makes this a Private field, and a Boolean starts as False for each new
    ''' Sales form.
    ''' </summary>
    Dim found As Boolean

    ''' <summary>
    ''' Code that uses the control fields belongs after the InitializeComponent call, not before it,
    ''' because until they are assigned the fields are Nothing and no WithEvents handlers are
    ''' attached.
    ''' </summary>
    Public Sub New()

        InitializeComponent()

    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base Dispose run even if disposing the component container
        ' throws, so the form's own resources are still released.
        Try
            ' disposing is False when the call comes from the finalizer, and at that point other
            ' managed objects may already be finalized, so the container is touched only on an
            ' explicit Dispose. The Nothing check covers a form whose container was never set.
            If disposing AndAlso components IsNot Nothing Then
                ' Disposing the container disposes each component that was added to it.
                components.Dispose()
            End If
        Finally
            ' Form's base Dispose releases the window handle and disposes the child controls in
            ' the form's Controls collection, and it runs whether disposing is True or False.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
