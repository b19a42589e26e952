Imports Microsoft.Win32

''' <summary>
''' Four per-user settings. The constructor loads them, so a new instance is always filled.
''' </summary>
Public Class MyConfig

    Public UseRandSymbol, UseAutoSave As Boolean
    Public AutoSaveInterval As Integer
    Public DBPath As String

    ''' <summary>
    ''' Each path through this method sets all four fields: from the per-user application registry
    ''' key, or from the same hard-coded defaults when that key is Nothing or any step throws.
    ''' </summary>
    Public Sub LoadConfig()
        Dim userregistry As RegistryKey = Application.UserAppDataRegistry()
        Try
            If Not userregistry Is Nothing Then
                ' Fewer than four stored values rewrites all four defaults, replacing any value
                ' already present.
                If userregistry.ValueCount < 4 Then
                    userregistry.SetValue("UseSym", True)
                    userregistry.SetValue("AutoSave", True)
                    ' The interval is kept in milliseconds: 5 * 60 * 1000 = 300000, five minutes.
                    userregistry.SetValue("Interval", 5 * 60 * 1000)
                    userregistry.SetValue("DBPath", Application.StartupPath & "\DialectDatabase")
                End If
                ' GetValue returns Object, so each assignment relies on implicit conversion; the
                ' Booleans are stored as the text "True" or "False" and converted back here.
                Me.UseRandSymbol = userregistry.GetValue("UseSym", True)
                Me.UseAutoSave = userregistry.GetValue("AutoSave", True)
                Me.AutoSaveInterval = userregistry.GetValue("Interval", 5 * 60 * 1000)
                Me.DBPath = userregistry.GetValue("DBPath", Application.StartupPath & "\DialectDatabase")
                userregistry.Close()
            Else
                Me.UseRandSymbol = True
                Me.UseAutoSave = True
                Me.AutoSaveInterval = 5 * 60 * 1000
                Me.DBPath = Application.StartupPath & "\DialectDatabase"
            End If
        Catch
            Me.UseRandSymbol = True
            Me.UseAutoSave = True
            Me.AutoSaveInterval = 5 * 60 * 1000
            Me.DBPath = Application.StartupPath & "\DialectDatabase"
        End Try
    End Sub

    ''' <summary>
    ''' Writes the fields under the same four names LoadConfig reads. Returns False only when the
    ''' key is Nothing; exceptions from SetValue reach the caller.
    ''' </summary>
    Public Function SaveConfig() As Boolean
        Dim userregistry As RegistryKey = Application.UserAppDataRegistry()
        If Not userregistry Is Nothing Then
            userregistry.SetValue("UseSym", Me.UseRandSymbol)
            userregistry.SetValue("AutoSave", Me.UseAutoSave)
            userregistry.SetValue("Interval", Me.AutoSaveInterval)
            userregistry.SetValue("DBPath", Me.DBPath)
            userregistry.Close()
        End If
        Return Not userregistry Is Nothing
    End Function

    Public Sub New()
        LoadConfig()
    End Sub

End Class
