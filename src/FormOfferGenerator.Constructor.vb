' Sets up the form with its constructor and teardown, and holds form-wide state: one reusable
' SharePoint CAML query object and fixed display strings for an all-items entry, season labels and
' yes/no values.
Imports System.ComponentModel

Partial Class FormOfferGenerator
    Inherits System.Windows.Forms.Form

    Dim CQdotaz As New Microsoft.SharePoint.Client.CamlQuery
    Dim All_Vse As String = "[all]"
    Dim SezonaNeuvedena As String = "[out of season]"
    ''' <summary>
    ''' The season labels end in a space, so text appended to them stays separated.
    ''' </summary>
    Dim SezonaLeto As String = "Summer "
    Dim SezonaZima As String = "Winter "
    Dim SlevaANO As String = "Yes"
    Dim SlevaNE As String = "No"

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Inside Finally, so the base form is disposed even when disposing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
