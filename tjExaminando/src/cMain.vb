' Runs the program: shows frmExaminando modally, restoring its stored position and size beforehand
' and storing them again once it closes.
Option Strict On
Option Explicit On
Imports tjUtilPack

Public Class cMain
   Shared Sub Main()

      Dim frm As New frmExaminando
      Dim Config As New ConfigXml(cFormatoTexto.NombreFichConfig)
      Dim L, T, H, W As Integer
      T = Config.GetValue("Form", "Top", 0)
      L = Config.GetValue("Form", "Left", 0)
      H = Config.GetValue("Form", "Height", 0)
      W = Config.GetValue("Form", "Width", 0)
      Config = Nothing

      ' Width 0 is the fallback when nothing is stored, so the designer's placement is kept.
      If W > 0 Then
         frm.Top = T
         frm.Left = L
         frm.Size = New Drawing.Size(W, H)
      End If

      frm.ShowDialog()

      Config = New ConfigXml(cFormatoTexto.NombreFichConfig)
      ' A minimized form reports placeholder bounds, so nothing is saved and the previous
      ' placement survives.
      If frm.WindowState <> System.Windows.Forms.FormWindowState.Minimized Then
         Config.SetKeyValue("Form", "Top", frm.Top)
         Config.SetKeyValue("Form", "Left", frm.Left)
         Config.SetKeyValue("Form", "Height", frm.Height)
         Config.SetKeyValue("Form", "Width", frm.Width)
         Config.Save()
         Config = Nothing
      End If

      frm.Dispose()
      frm = Nothing
   End Sub
End Class
