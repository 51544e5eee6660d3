Option Explicit On
Partial Public Class Parent
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    ''' <summary>
    ''' Executable's folder, not the working directory; read once when the form is built.
    ''' </summary>
    Private mypath As String = My.Application.Info.DirectoryPath

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Skip managed components when called from the finalizer.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
