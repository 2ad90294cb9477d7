' Launcher bar that keeps a list of program, folder and web-link entries from menu.ini. It shows
' each entry as a button in FlowLayoutPanel1 and as an item in the tray menu MenuMinimizado, and
' clicking either one starts the entry's target. The button, the menu item and the list all hold
' the same cDatosBoton object through Tag, and lookups compare that reference, so ModificarBoton
' can apply an edit to the object in both places. Startup runs frmMain_Load, Inicializar,
' IniciaBotones, CrearBotones and then EjecutarProgramasAlInicio. Each add, drop, edit, delete or
' reorder rewrites menu.ini through GrabaFichero, and Salir saves the window bounds and menu
' options to Settings.MyConfiguracion.
Imports System.IO
Imports Microsoft.Win32
Imports System.Runtime.InteropServices
Imports tjUtilPack

Partial Public Class frmMain

#Region "Variables"

#Region "Declaraciones Win32"
    ''' <summary>
    ''' Used with SendMessage in moverForm. The mouse capture is released first, and then a system
    ''' command starts a window move while the left button is still held.
    ''' </summary>
    Private Declare Sub ReleaseCapture Lib "user32.DLL" ()
    Private Declare Sub SendMessage Lib "user32.DLL" (ByVal hWnd As IntPtr, ByVal wMsg As Int32, ByVal wParam As Int32, ByVal lParam As Int32)
    Private Const WM_SYSCOMMAND As Integer = &H112
    Private Const MOUSE_MOVE As Integer = &HF012
#End Region

    ''' <summary>
    ''' Its order is the order of the buttons, of the tray menu entries and of the lines in
    ''' menu.ini. Controls refer to its items through Tag and do not hold copies.
    ''' </summary>
    Private m_ListaBotones As New List(Of cDatosBoton)
    Private m_FicheroMENUini As String = IO.Path.Combine(Ruta.Raiz, "menu.ini")
    ''' <summary>
    ''' The button the mouse last entered. The button context menu acts on it in
    ''' ConfigParametros_Click and BorrarBoton_Click. It is Nothing until the mouse enters a button
    ''' and again after a delete.
    ''' </summary>
    Dim m_UltimoBoton As Button

    ''' <summary>
    ''' Opacity used while the window is inactive, as a fraction of the settings percentage. For
    ''' example, Opacidad 80 gives 0.8.
    ''' </summary>
    Private m_Opacidad As Double

#End Region

#Region "Objetos"
    ''' <summary>
    ''' Stored in menu.ini as its integer value in the ninth field. For example, Carpeta is written
    ''' as 1.
    ''' </summary>
    Public Enum eTipoBoton
        Fichero
        Carpeta
        EnlaceWeb
    End Enum

    ''' <summary>
    ''' One launcher entry and one line of menu.ini. Separador and EjecutarAutomatico hold "S" when
    ''' set, and parameters are passed as a single string.
    ''' </summary>
    Public Class cDatosBoton
        Public RutaImagen As String = String.Empty
        Public RutaEjecutable As String = String.Empty
        Public Parametros As String = String.Empty
        Public ParametrosAutomaticos As String = String.Empty
        Public Titulo As String = String.Empty
        Public Descripcion As String = String.Empty
        Public Separador As String = String.Empty
        Public EjecutarAutomatico As String = String.Empty
        Public TipoBoton As eTipoBoton
    End Class
#End Region

#Region "Eventos"

    ''' <summary>
    ''' Reads the entry from the button's Tag and starts its target with its parameters. Any failure
    ''' appears in a message box and is not thrown.
    ''' </summary>
    Private Sub Boton_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            Dim _Boton As Button = DirectCast(sender, Button)
            Dim _Datos As cDatosBoton = _Boton.Tag
            Process.Start(_Datos.RutaEjecutable, _Datos.Parametros)
            If mnuEjecutarMiniAlEjecPrograma.Checked Then Me.Visible = False
        Catch exc As Exception
            MsgBox(exc.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Dropping files on the empty panel adds a new entry for the first file only. The entry is put
    ''' in the list and saved before CrearBoton builds its button and tray item, so the file order
    ''' and the screen order stay the same.
    ''' </summary>
    Private Sub FlowLayoutPanel1_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles FlowLayoutPanel1.DragDrop
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            Dim fichero As String = CType(e.Data.GetData(DataFormats.FileDrop, True), String())(0)
            'Coge el primer fichero soltado y crea un botón
            Dim _Datos As New cDatosBoton
            _Datos.RutaEjecutable = fichero
            ' For example, a drop of C:\x\notas.txt gives the title "notas".
            _Datos.Titulo = Path.GetFileNameWithoutExtension(Path.GetFileName(fichero))
            m_ListaBotones.Add(_Datos)
            GrabaFichero()
            CrearBoton(_Datos)
        End If
    End Sub

    Private Sub FlowLayoutPanel1_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles FlowLayoutPanel1.DragEnter
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then e.Effect = DragDropEffects.Copy
    End Sub

    ''' <summary>
    ''' The light grey colour marks the button that a drop will replace. SacaImagen sets it back to
    ''' white once the drop happens.
    ''' </summary>
    Private Sub Boton_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs)
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.Copy
            DirectCast(sender, Button).BackColor = Color.LightGray
        End If
    End Sub

    ''' <summary>
    ''' Dropping a file on an existing button points that entry at the file. The object is changed
    ''' in place, so the list keeps its position, and the title comes from the file name while the
    ''' description is cleared before saving.
    ''' </summary>
    Private Sub Boton_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs)
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            Dim fichero As String = CType(e.Data.GetData(DataFormats.FileDrop, True), String())(0)
            SacaImagen(DirectCast(sender, Button), fichero)
            Dim _Datos As cDatosBoton = CType(DirectCast(sender, Button).Tag, cDatosBoton)
            _Datos.RutaEjecutable = fichero
            _Datos.Titulo = Path.GetFileNameWithoutExtension(Path.GetFileName(fichero))
            _Datos.Descripcion = ""
            GrabaFichero()
        End If
    End Sub

    Private Sub Boton_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs)
        m_UltimoBoton = CType(sender, Button)
    End Sub

#End Region

#Region "Funciones Privadas"

    ''' <summary>
    ''' Rebuilds the panel and the tray menu from m_ListaBotones. PictureBox1 is put back first at
    ''' button size and serves as the drag handle. The tray menu is laid out as "Abrir" (name "0"),
    ''' a separator, one item per entry, a separator, and "Cerrar" (name "-1"). Menu_Click uses
    ''' these names to tell the fixed commands apart from entries.
    ''' </summary>
    Private Sub CrearBotones()
        'Hay que vaciarlos
        MenuMinimizado.Items.Clear()
        FlowLayoutPanel1.Controls.Clear()
        PictureBox1.Width = Settings.MyConfiguracion.BotonAncho
        PictureBox1.Height = Settings.MyConfiguracion.BotonAlto
        FlowLayoutPanel1.Controls.Add(PictureBox1)
        '*** Crea los botones
        Dim DatosBoton As cDatosBoton
        Dim menu As ToolStripMenuItem
        'Comandos para cerrar y restaurar el primero y último botón con cerrar y restaurar
        menu = New ToolStripMenuItem()
        menu.Name = "0"
        menu.Text = "Abrir TJUtil Pack"
        menu.ToolTipText = ""
        AddHandler menu.Click, AddressOf Menu_Click
        MenuMinimizado.Items.Add(menu)
        Dim separador As New ToolStripSeparator()
        MenuMinimizado.Items.Add(separador)
        '*** Crea los botones
        For Each DatosBoton In m_ListaBotones
            CrearBoton(DatosBoton)
        Next
        FlowLayoutPanel1.Refresh()
        separador = New ToolStripSeparator()
        MenuMinimizado.Items.Add(separador)
        menu = New ToolStripMenuItem()
        menu.Name = "-1"
        menu.Text = "Cerrar Programa"
        menu.ToolTipText = ""
        AddHandler menu.Click, AddressOf Menu_Click
        MenuMinimizado.Items.Add(menu)
        ' Lets the rebuilt panel lay out and paint before control returns.
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Appends one button and one tray item for an entry. Because of this, the call order sets the
    ''' display order. When Separador is "S" in any letter case, a tray separator goes in before the
    ''' item. The four handlers are attached here, and BorrarBoton removes them again.
    ''' </summary>
    Private Sub CrearBoton(ByVal DatosBoton As cDatosBoton)
        Dim _Boton As New Button
        AddHandler _Boton.Click, AddressOf Boton_Click
        AddHandler _Boton.DragDrop, AddressOf Boton_DragDrop
        AddHandler _Boton.DragEnter, AddressOf Boton_DragEnter
        AddHandler _Boton.MouseEnter, AddressOf Boton_MouseEnter
        If DatosBoton.Separador.ToUpper = "S" Then
            Dim separador As New ToolStripSeparator()
            MenuMinimizado.Items.Add(separador)
        End If
        Dim menu As New ToolStripMenuItem
        AddHandler menu.Click, AddressOf Menu_Click
        ModificarBoton(DatosBoton, _Boton, menu)
        FlowLayoutPanel1.Controls.Add(_Boton)
        MenuMinimizado.Items.Add(menu)
    End Sub

    ''' <summary>
    ''' Finds the tray item and the button whose Tag is this same object and removes the first match
    ''' of each. With BorrarDeLaLista False the entry stays in m_ListaBotones, which is what the
    ''' reorder needs before it rebuilds.
    ''' </summary>
    Private Sub BorrarBoton(ByVal DatosBoton As cDatosBoton, ByVal BorrarDeLaLista As Boolean)
        '*** Borra el Menu
        Dim _Elemento As ToolStripItem
        For Each _Elemento In MenuMinimizado.Items
            If _Elemento.Tag Is DatosBoton Then
                _Elemento.Tag = Nothing
                ' Exit For follows right after the removal, so the For Each does not go on over
                ' the changed Items collection.
                MenuMinimizado.Items.Remove(_Elemento)
                RemoveHandler _Elemento.Click, AddressOf Menu_Click
                _Elemento.Dispose()
                _Elemento = Nothing
                Exit For
            End If
        Next
        '*** Borra el Botón
        Dim _Control As Control
        For Each _Control In FlowLayoutPanel1.Controls
            If _Control.Tag Is DatosBoton Then
                ' As with the menu, leaving the loop at once after removing from Controls keeps
                ' the enumeration valid.
                FlowLayoutPanel1.Controls.Remove(_Control)
                RemoveHandler _Control.Click, AddressOf Boton_Click
                RemoveHandler _Control.DragDrop, AddressOf Boton_DragDrop
                RemoveHandler _Control.DragEnter, AddressOf Boton_DragEnter
                RemoveHandler _Control.MouseEnter, AddressOf Boton_MouseEnter
                If BorrarDeLaLista Then
                    m_ListaBotones.Remove(DatosBoton)
                End If
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' Either control may be Nothing, and it is then found by the Tag reference. CrearBoton passes
    ''' a new button that has no Tag yet, and the assignment at the end of this method gives it the
    ''' Tag that later lookups use. Sizes, border and text-only mode come from
    ''' Settings.MyConfiguracion.
    ''' </summary>
    Private Sub ModificarBoton(ByVal DatosBoton As cDatosBoton, ByVal Boton As Button, ByVal menu As ToolStripMenuItem)
        '*** Busca el botón
        If Boton Is Nothing Then
            Dim _Control As Control
            For Each _Control In FlowLayoutPanel1.Controls
                If _Control.Tag Is DatosBoton Then
                    Boton = CType(_Control, Button)
                    Exit For
                End If
            Next
        End If
        If menu Is Nothing Then
            Dim _Elemento As ToolStripItem
            For Each _Elemento In MenuMinimizado.Items
                If _Elemento.Tag Is DatosBoton Then
                    menu = CType(_Elemento, ToolStripMenuItem)
                    Exit For
                End If
            Next
        End If
        If Boton IsNot Nothing Then
            Boton.AllowDrop = True
            Boton.ContextMenuStrip = BotonSecundario
            Boton.FlatAppearance.BorderSize = 0
            Boton.FlatStyle = FlatStyle.Flat
            Boton.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Boton.ImageAlign = System.Drawing.ContentAlignment.TopCenter
            Boton.Size = New System.Drawing.Size(Settings.MyConfiguracion.BotonAncho, Settings.MyConfiguracion.BotonAlto)
            Boton.TextAlign = ContentAlignment.BottomCenter
            Boton.UseVisualStyleBackColor = True
            Boton.BackColor = Color.Transparent
            Boton.AutoEllipsis = True
            Boton.Enabled = True
            Boton.Visible = True
            Boton.Text = DatosBoton.Titulo
            'Mira si hay alguna imagen predefinida para el boton
            If DatosBoton.RutaImagen.Length > 0 AndAlso IO.File.Exists(DatosBoton.RutaImagen) Then
                Boton.Image = New Bitmap(DatosBoton.RutaImagen)
            Else
                Dim imagen As System.Drawing.Icon = getImagen(DatosBoton.RutaEjecutable)
                If imagen Is Nothing Then
                    Boton.Image = Nothing
                Else
                    Boton.Image = getImagen(DatosBoton.RutaEjecutable).ToBitmap()
                    ' Image-only mode clears the text only when an icon was found, so a button
                    ' with no image keeps its title.
                    If Settings.MyConfiguracion.BotonSoloImagen Then
                        Boton.Text = ""
                        Boton.ImageAlign = ContentAlignment.MiddleCenter
                    End If
                End If
            End If
            If Settings.MyConfiguracion.BotonSinBorde Then
                Boton.FlatAppearance.BorderSize = 0
            Else
                Boton.FlatAppearance.BorderSize = 1
            End If
            ' Trimming makes a description of spaces only count as empty, and the tooltip then
            ' shows just the title.
            If DatosBoton.Descripcion.Trim.Length > 0 Then
                Me.ToolTipBotones.SetToolTip(Boton, DatosBoton.Titulo & " - " & DatosBoton.Descripcion)
            Else
                Me.ToolTipBotones.SetToolTip(Boton, DatosBoton.Titulo)
            End If

            ' BorrarBoton, ModificarBoton, Boton_Click and the other handlers all use this Tag to
            ' reach the entry.
            Boton.Tag = DatosBoton
        End If
        '*** Modifica el Menu
        If menu IsNot Nothing Then
            menu.Text = DatosBoton.Titulo
            ' The tray item shows the same image as the button, so an entry with no button found
            ' gets no image change.
            If Boton IsNot Nothing Then menu.Image = Boton.Image
            If DatosBoton.Descripcion.Trim.Length > 0 Then
                menu.ToolTipText = DatosBoton.Descripcion
            Else
                menu.ToolTipText = DatosBoton.Titulo
            End If
            menu.Tag = DatosBoton
        End If
    End Sub

    ''' <summary>
    ''' Shows a dropped file right away: its associated icon, or no image, and its trimmed file name
    ''' without the extension as text. The white background replaces the grey that Boton_DragEnter
    ''' set.
    ''' </summary>
    Private Sub SacaImagen(ByRef Boton As Button, ByVal NombreFichero As String)
        Boton.BackColor = System.Drawing.Color.White
        Dim _Icono As System.Drawing.Icon = getImagen(NombreFichero)
        If _Icono IsNot Nothing Then
            Boton.Image = _Icono.ToBitmap()
        Else
            Boton.Image = Nothing
        End If
        Boton.Text = Path.GetFileNameWithoutExtension(Path.GetFileName(NombreFichero.Trim))
    End Sub

    ''' <summary>
    ''' Gives Nothing for a path that is not an existing file, such as a folder or a URL, and for
    ''' any failure while extracting the icon. Callers read Nothing as "no image".
    ''' </summary>
    Private Function getImagen(ByVal NombreFichero As String) As System.Drawing.Icon
        Try
            If Not IO.File.Exists(NombreFichero) Then Return Nothing
            Dim _Icono As System.Drawing.Icon = System.Drawing.Icon.ExtractAssociatedIcon(NombreFichero)
            Return _Icono
        Catch exc As Exception
            Return Nothing
        End Try
    End Function

    '*** Las tres siguientes funciones son para mover el formulario donde el usuario pinche con el ratón
    Private Sub moverForm()
        Call ReleaseCapture()
        Call SendMessage(Me.Handle, WM_SYSCOMMAND, MOUSE_MOVE, 0)
    End Sub

    ''' <summary>
    ''' Dragging the picture box with the left button moves the whole window, which is the only
    ''' handle when the border is hidden.
    ''' </summary>
    Private Sub PictureBox1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseMove
        If e.Button = System.Windows.Forms.MouseButtons.Left Then moverForm()
    End Sub

    ''' <summary>
    ''' Works together with frmMain_Deactivate: the window is opaque while active and turns
    ''' m_Opacidad transparent when it loses focus.
    ''' </summary>
    Private Sub frmMain_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        'Cuando se activa el formulario no se ve transparente
        If Me.Opacity < 1 Then Me.Opacity = 1
    End Sub

    ''' <summary>
    ''' Double-clicking the tray icon toggles the window. When it shows the window it also restores
    ''' it from minimized and brings it to the front.
    ''' </summary>
    Private Sub Restaurar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NotifyIcon1.DoubleClick
        If Not Me.Visible Then
            Me.Show()
            Me.WindowState = System.Windows.Forms.FormWindowState.Normal
            Me.Activate()
        Else
            Me.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Items named "0" and "-1" are the fixed commands from CrearBotones. Entry items have no name
    ''' and reach their entry through Tag, and a failed start appears in a message box.
    ''' </summary>
    Private Sub Menu_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Select Case DirectCast(sender, ToolStripMenuItem).Name
            Case "0"
                Me.Show()
                Me.WindowState = System.Windows.Forms.FormWindowState.Normal
            Case "-1"
                Salir()
            Case Else
                Try
                    Dim _Datos As cDatosBoton = CType(DirectCast(sender, ToolStripMenuItem).Tag, cDatosBoton)
                    Process.Start(_Datos.RutaEjecutable, _Datos.Parametros)
                    If mnuEjecutarMiniAlEjecPrograma.Checked Then Me.Visible = False
                Catch exc As Exception
                    MsgBox(exc.Message)
                End Try
        End Select
    End Sub

    ''' <summary>
    ''' The tray icon is hidden before closing so it does not stay behind. The bounds and the four
    ''' menu options are copied into the settings and saved, and only then is the form closed.
    ''' </summary>
    Private Sub Salir()
        NotifyIcon1.Visible = False
        NotifyIcon1 = Nothing
        Settings.MyConfiguracion.Top = Me.Top
        Settings.MyConfiguracion.Left = Me.Left
        Settings.MyConfiguracion.Height = Me.Height
        Settings.MyConfiguracion.Width = Me.Width
        Settings.MyConfiguracion.Fijar = mnuFijarMenu.Checked
        Settings.MyConfiguracion.IniciarWindows = mnuIniciarWindows.Checked
        Settings.MyConfiguracion.IniciarMinimizado = mnuEjecutarMinimizado.Checked
        Settings.MyConfiguracion.MinimizarAlEjecutarPrograma = mnuEjecutarMiniAlEjecPrograma.Checked
        Settings.MyConfiguracion.Save()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Writes the start-up value under the machine-wide Run key, which needs write access to HKLM.
    ''' A path with a space and no leading quote is wrapped in quotes, so C:\Program Files\a.exe is
    ''' stored as "C:\Program Files\a.exe". A missing key or any failure shows the error and returns
    ''' False.
    ''' </summary>
    Private Function ponerEnInicio(ByVal nombreClave As String, ByVal nombreApp As String) As Boolean
        Try
            Dim newKey As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Run", True)
            If Not nombreApp.StartsWith("""") Then
                If nombreApp.IndexOf(" ") > -1 Then nombreApp = """" & nombreApp & """"
            End If
            newKey.SetValue(nombreClave, nombreApp)
            newKey.Close()
            Return True
        Catch exc As Exception
            ' Manejar excepciones cuando no existe la clave especificada
            ' Creando la clave o no teniendo permisos suficientes
            MsgBox("ERROR al guardar en el registro." & vbCrLf & _
                   "Seguramente no tienes privilegios suficientes." & vbCrLf & _
                   exc.Message & vbCrLf & "---xxx---" & exc.StackTrace)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' With throwOnMissingValue set to False, a value that is already absent is not an error. Only
    ''' a failure to open or write the key returns False.
    ''' </summary>
    Private Function quitarDeInicio(ByVal nombreClave As String) As Boolean
        Try
            Dim newKey As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Run", True)
            newKey.DeleteValue(nombreClave, False)
            newKey.Close()
            Return True
        Catch exc As Exception
            ' Manejar excepciones cuando no existe la clave especificada
            ' Creando la clave o no teniendo permisos suficientes
            MsgBox("ERROR al eliminar la clave del registro." & vbCrLf & _
                   "Seguramente no tienes privilegios suficientes." & vbCrLf & _
                   exc.Message & vbCrLf & "---xxx---" & exc.StackTrace)
            Return False
        End Try
    End Function

    'Los formularios secundarios deben desconectarse mientras están mostrados para que nunca interfieran
    Private Sub ConfigParametros_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuConfigParametros.Click
        ' TopMost is switched off while the dialog is open so that it can come in front, and it is
        ' set back from the settings afterwards.
        Me.TopMost = False
        Using frmConfig As New frmConfigMenu(m_UltimoBoton.Tag)
            frmConfig.Owner = Me
            frmConfig.ShowDialog()
            ' A non-Nothing p_Boton is copied field by field into the existing entry object, so
            ' the list, the button and the tray item all see the change without being replaced.
            If frmConfig.p_Boton IsNot Nothing Then
                CType(m_UltimoBoton.Tag, cDatosBoton).Titulo = frmConfig.p_Boton.Titulo
                CType(m_UltimoBoton.Tag, cDatosBoton).Descripcion = frmConfig.p_Boton.Descripcion
                CType(m_UltimoBoton.Tag, cDatosBoton).RutaEjecutable = frmConfig.p_Boton.RutaEjecutable
                CType(m_UltimoBoton.Tag, cDatosBoton).Parametros = frmConfig.p_Boton.Parametros
                CType(m_UltimoBoton.Tag, cDatosBoton).RutaImagen = frmConfig.p_Boton.RutaImagen
                CType(m_UltimoBoton.Tag, cDatosBoton).Separador = frmConfig.p_Boton.Separador
                CType(m_UltimoBoton.Tag, cDatosBoton).ParametrosAutomaticos = frmConfig.p_Boton.ParametrosAutomaticos
                CType(m_UltimoBoton.Tag, cDatosBoton).EjecutarAutomatico = frmConfig.p_Boton.EjecutarAutomatico
                GrabaFichero()
                ' Passing Nothing for the menu makes ModificarBoton find the tray item through the
                ' same Tag.
                ModificarBoton(m_UltimoBoton.Tag, m_UltimoBoton, Nothing)
            End If
        End Using
        Me.TopMost = Settings.MyConfiguracion.SiempreVisible
    End Sub

    ''' <summary>
    ''' Removes the entry from the list and its tray item, then disposes the button and clears
    ''' m_UltimoBoton so that no later action can reach it, and rewrites menu.ini.
    ''' </summary>
    Private Sub BorrarBoton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuBorrarBoton.Click
        BorrarBoton(CType(m_UltimoBoton.Tag, cDatosBoton), True)
        m_UltimoBoton.Tag = Nothing
        m_UltimoBoton.Dispose()
        m_UltimoBoton = Nothing
        GrabaFichero()
    End Sub

    ''' <summary>
    ''' Starts entries whose EjecutarAutomatico is exactly "S", which is case-sensitive, unlike
    ''' Separador. They run with ParametrosAutomaticos instead of Parametros. Start failures are
    ''' ignored so the remaining entries still run.
    ''' </summary>
    Private Sub EjecutarProgramasAlInicio()
        For Each _Datos As cDatosBoton In m_ListaBotones
            If _Datos.EjecutarAutomatico = "S" Then
                Try
                    Process.Start(_Datos.RutaEjecutable, _Datos.ParametrosAutomaticos)
                Catch exc As Exception

                End Try
            End If
        Next
    End Sub

#End Region

#Region "Funciones de Grabacion / Lectura"

    ''' <summary>
    ''' Order matters. The folders and the settings come first, because every later step reads
    ''' Settings.MyConfiguracion. Layout and AutoScroll stay off while the buttons are built, the
    ''' form is shown before its bounds are set, and scrolling is switched on last. Any exception
    ''' stops the remaining steps and is shown in a message box.
    ''' </summary>
    Public Sub Inicializar()
        Try
            'Crea el directorio y las rutas interiores solo la primera vez que se ejecuta
            Ruta.CrearRutas()
            Settings.MyConfiguracion = New Settings
            FlowLayoutPanel1.SuspendLayout()
            FlowLayoutPanel1.AutoScroll = False
            'Si está fijado lo pone en normal
            mnuFijarMenu.Checked = Not Settings.MyConfiguracion.Fijar
            mnuFijarMenu_Click(Nothing, Nothing)
            mnuIniciarWindows.Checked = Settings.MyConfiguracion.IniciarWindows
            mnuEjecutarMinimizado.Checked = Settings.MyConfiguracion.IniciarMinimizado
            mnuEjecutarMiniAlEjecPrograma.Checked = Settings.MyConfiguracion.MinimizarAlEjecutarPrograma
            'Inicializa los botones desde la nueva configuración
            IniciaBotones()
            'Pone la imagen
            If Settings.MyConfiguracion.Imagen.Trim.Length > 0 AndAlso IO.File.Exists(Settings.MyConfiguracion.Imagen.Trim) Then
                FlowLayoutPanel1.BackgroundImage = New Bitmap(Settings.MyConfiguracion.Imagen)
            Else
                FlowLayoutPanel1.BackgroundImage = Nothing
            End If
            'Lee la opacidad
            m_Opacidad = Settings.MyConfiguracion.Opacidad / 100
            'Pone el fondo
            FlowLayoutPanel1.BackgroundImageLayout = CType(Settings.MyConfiguracion.TratamientoImagen, ImageLayout)
            FlowLayoutPanel1.BackColor = Settings.MyConfiguracion.ColorFondo
            Me.Visible = True
            Application.DoEvents()
            Me.Top = Settings.MyConfiguracion.Top
            Me.Left = Settings.MyConfiguracion.Left
            Me.Height = Settings.MyConfiguracion.Height
            Me.Width = Settings.MyConfiguracion.Width
            Me.TopMost = Settings.MyConfiguracion.SiempreVisible
            FlowLayoutPanel1.ResumeLayout()
            Application.DoEvents()
            'Ya hay contenido que sobrepasa el tamaño visible y hay scroll
            FlowLayoutPanel1.AutoScroll = True
        Catch exc As Exception
            MsgBox("Error en frmMain.Inicializar:" & vbCrLf & exc.Message)

        End Try
    End Sub

    ''' <summary>
    ''' Reloads the list from menu.ini. When the file is missing it returns at once, so CrearBotones
    ''' and the automatic starts are skipped. Any exception while reading stops further lines, but
    ''' the entries already read are still built and started.
    ''' </summary>
    Private Sub IniciaBotones()
        If Not File.Exists(m_FicheroMENUini) Then Return
        Dim DatosBoton As cDatosBoton
        Try
            m_ListaBotones.Clear()
            'Lee los datos de los Botones
            Dim _Leer As New IO.StreamReader(m_FicheroMENUini)
            Using _Leer
                Dim linea As String = _Leer.ReadLine()
                Do While linea IsNot Nothing
                    ' Fields are split on the "·" character, and a line needs nine of them with a
                    ' numeric last field. For example, "Notas·Editor·notas.exe·-a··· S ·N·0"
                    ' becomes title Notas, target Raiz\notas.exe, parameters -a, a separator
                    ' before it, no automatic start, and type Fichero.
                    Dim partes() As String = linea.Split("·"c)
                    'Una linea mal formada se salta y se siguen leyendo los demas botones
                    If partes.Length < 9 OrElse Not IsNumeric(partes(8)) Then
                        linea = _Leer.ReadLine()
                        Continue Do
                    End If
                    DatosBoton = New cDatosBoton
                    DatosBoton.Titulo = partes(0).Trim
                    DatosBoton.Descripcion = partes(1).Trim
                    If partes(2).Trim.Length > 0 Then
                        ' URLs, recognised by a leading "http" in any case, and existing folders
                        ' are kept as they are. Any other path goes through Path.Combine with
                        ' Ruta.Raiz, which returns an absolute path unchanged and expands the bare
                        ' names that GrabaFichero writes.
                        If partes(2).Trim.ToUpper.StartsWith("HTTP") Then
                            DatosBoton.RutaEjecutable = partes(2).Trim
                        Else
                            If Directory.Exists(partes(2).Trim) Then
                                DatosBoton.RutaEjecutable = partes(2).Trim
                            Else
                                DatosBoton.RutaEjecutable = Path.Combine(Ruta.Raiz, partes(2).Trim)
                            End If
                        End If
                    Else
                        DatosBoton.RutaEjecutable = ""
                    End If
                    DatosBoton.Parametros = partes(3).Trim
                    DatosBoton.ParametrosAutomaticos = partes(4).Trim
                    DatosBoton.RutaImagen = partes(5).Trim
                    DatosBoton.Separador = partes(6).Trim
                    DatosBoton.EjecutarAutomatico = partes(7).Trim
                    DatosBoton.TipoBoton = CInt(partes(8).Trim)
                    m_ListaBotones.Add(DatosBoton)
                    ' Lee la siguiente línea.
                    linea = _Leer.ReadLine()
                Loop
                _Leer.Close()
            End Using
        Catch exc As Exception

        End Try
        ' Both run even when reading stops early, so a partly read file still gives its buttons.
        CrearBotones()
        EjecutarProgramasAlInicio()
    End Sub

    ''' <summary>
    ''' Deletes menu.ini and writes it again from m_ListaBotones in list order, one line of nine
    ''' fields per entry. Targets and images found directly in Ruta.Raiz are stored as bare file
    ''' names, so Raiz\notas.exe is written as notas.exe, while files in subfolders keep their full
    ''' path.
    ''' </summary>
    Private Sub GrabaFichero()
        If File.Exists(m_FicheroMENUini) Then File.Delete(m_FicheroMENUini)
        Dim _Escribir As System.IO.StreamWriter = System.IO.File.CreateText(m_FicheroMENUini)
        Dim Datos As String
        Dim ProgramaEjecutable As String
        Dim rutaImagen As String
        For Each _Datos As cDatosBoton In m_ListaBotones
            ProgramaEjecutable = _Datos.RutaEjecutable
            rutaImagen = _Datos.RutaImagen
            If ProgramaEjecutable.Length > 0 AndAlso Path.GetDirectoryName(ProgramaEjecutable) = Ruta.Raiz Then ProgramaEjecutable = Path.GetFileName(ProgramaEjecutable)
            If rutaImagen.Length > 0 AndAlso Path.GetDirectoryName(rutaImagen) = Ruta.Raiz Then rutaImagen = Path.GetFileName(rutaImagen)
            Datos = _Datos.Titulo & "·" & _Datos.Descripcion & "·" & ProgramaEjecutable & "·" & _Datos.Parametros & "·" & _
                _Datos.ParametrosAutomaticos & "·" & rutaImagen & "·" & _Datos.Separador & "·" & _Datos.EjecutarAutomatico & "·" & _
                CStr(CInt(_Datos.TipoBoton))
            _Escribir.WriteLine(Datos)
        Next
        _Escribir.Flush() : _Escribir.Close()
        _Escribir = Nothing
    End Sub

#End Region

#Region "Ejecución de Opciones del Menú"

    Private Sub mnuSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSalir.Click
        Salir()
    End Sub

    ''' <summary>
    ''' Called with Checked still set to the old state. Checked means the window had no border, so a
    ''' click gives it a sizable tool border, and AutoScroll is turned off and on around a refresh.
    ''' The new state is flipped and saved straight away.
    ''' </summary>
    Private Sub mnuFijarMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFijarMenu.Click
        If mnuFijarMenu.Checked Then
            FormBorderStyle = FormBorderStyle.SizableToolWindow
            FlowLayoutPanel1.AutoScroll = False
            FlowLayoutPanel1.Refresh()
            FlowLayoutPanel1.AutoScroll = True
        Else
            FormBorderStyle = FormBorderStyle.None
        End If
        mnuFijarMenu.Checked = Not mnuFijarMenu.Checked
        Settings.MyConfiguracion.Fijar = mnuFijarMenu.Checked
        Settings.MyConfiguracion.Save()
    End Sub

    ''' <summary>
    ''' The dialog saves the settings itself. When m_EsOK is set, the new background, opacity, size,
    ''' text-only mode and border are applied to the existing controls without rebuilding them.
    ''' </summary>
    Private Sub mnuConfigurarMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuConfigurarMenu.Click
        Me.TopMost = False
        Dim _Alto, _Ancho As Integer
        Dim _SinBorde, _SoloImagen As Boolean
        Using frmConf As New frmConfig
            frmConf.Owner = Me
            frmConf.ShowDialog()
            If frmConf.m_EsOK Then
                '*** Ha modificado las propiedades, se aplican los cambios
                FlowLayoutPanel1.SuspendLayout()
                'Pone la imagen
                If Settings.MyConfiguracion.Imagen.Trim.Length > 0 AndAlso IO.File.Exists(Settings.MyConfiguracion.Imagen.Trim) Then
                    FlowLayoutPanel1.BackgroundImage = New Bitmap(Settings.MyConfiguracion.Imagen)
                Else
                    FlowLayoutPanel1.BackgroundImage = Nothing
                End If
                'Lee la opacidad
                m_Opacidad = Settings.MyConfiguracion.Opacidad / 100
                'Pone el fondo
                FlowLayoutPanel1.BackgroundImageLayout = CType(Settings.MyConfiguracion.TratamientoImagen, ImageLayout)
                FlowLayoutPanel1.BackColor = Settings.MyConfiguracion.ColorFondo
                _Ancho = Settings.MyConfiguracion.BotonAncho : _Alto = Settings.MyConfiguracion.BotonAlto
                _SoloImagen = Settings.MyConfiguracion.BotonSoloImagen : _SinBorde = Settings.MyConfiguracion.BotonSinBorde
                For Each ctrl As Control In FlowLayoutPanel1.Controls
                    'Pone el mismo tamaño a todos los botones
                    ctrl.Size = New Size(_Ancho, _Alto)
                    'Ponle las imágenes apropiadas
                    If TypeOf ctrl Is Button Then
                        ' In this path text-only mode applies to any button that has an image,
                        ' including images from RutaImagen.
                        If _SoloImagen AndAlso DirectCast(ctrl, Button).Image IsNot Nothing Then
                            ctrl.Text = ""
                            DirectCast(ctrl, Button).ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
                        Else
                            ctrl.Text = CType(ctrl.Tag, cDatosBoton).Titulo
                            DirectCast(ctrl, Button).ImageAlign = System.Drawing.ContentAlignment.TopCenter
                        End If
                        If _SinBorde Then DirectCast(ctrl, Button).FlatAppearance.BorderSize = 0 Else DirectCast(ctrl, Button).FlatAppearance.BorderSize = 1
                    End If
                Next
                FlowLayoutPanel1.ResumeLayout()
                Me.TopMost = Settings.MyConfiguracion.SiempreVisible
            End If
        End Using
        Me.TopMost = Settings.MyConfiguracion.SiempreVisible
    End Sub

    ''' <summary>
    ''' The option is saved before the registry is changed, so a failed registry write still leaves
    ''' it checked. The value name "tjUtilPackV2" must be the same in both calls.
    ''' </summary>
    Private Sub mnuIniciarWindows_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuIniciarWindows.Click
        mnuIniciarWindows.Checked = Not mnuIniciarWindows.Checked
        Settings.MyConfiguracion.IniciarWindows = mnuIniciarWindows.Checked
        Settings.MyConfiguracion.Save()
        If mnuIniciarWindows.Checked Then
            ponerEnInicio("tjUtilPackV2", Application.ExecutablePath)
        Else
            quitarDeInicio("tjUtilPackV2")
        End If
    End Sub

    ''' <summary>
    ''' Only the check mark changes here. Salir saves it, and Timer1_Tick reads it.
    ''' </summary>
    Private Sub mnuEjecutarMinimizado_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEjecutarMinimizado.Click
        mnuEjecutarMinimizado.Checked = Not mnuEjecutarMinimizado.Checked
    End Sub

    Private Sub mnuEjecutarMiniAlEjecPrograma_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEjecutarMiniAlEjecPrograma.Click
        mnuEjecutarMiniAlEjecPrograma.Checked = Not mnuEjecutarMiniAlEjecPrograma.Checked
    End Sub

    ''' <summary>
    ''' A new entry gets its button and tray item at the end through CrearBoton, is then added to
    ''' the list and saved. Nothing changes unless the dialog gives back a p_Boton.
    ''' </summary>
    Private Sub mnuNuevoBoton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuNuevoBoton.Click
        Dim DatosBoton As New cDatosBoton
        Me.TopMost = False
        Using frmConfig As New frmConfigMenu(DatosBoton)
            frmConfig.Owner = Me
            frmConfig.ShowDialog()
            If frmConfig.p_Boton IsNot Nothing Then
                DatosBoton.Titulo = frmConfig.p_Boton.Titulo
                DatosBoton.Descripcion = frmConfig.p_Boton.Descripcion
                DatosBoton.RutaEjecutable = frmConfig.p_Boton.RutaEjecutable
                DatosBoton.Parametros = frmConfig.p_Boton.Parametros
                DatosBoton.RutaImagen = frmConfig.p_Boton.RutaImagen
                DatosBoton.Separador = frmConfig.p_Boton.Separador
                DatosBoton.ParametrosAutomaticos = frmConfig.p_Boton.ParametrosAutomaticos
                DatosBoton.EjecutarAutomatico = frmConfig.p_Boton.EjecutarAutomatico
                'Crea el boton
                CrearBoton(DatosBoton)
                m_ListaBotones.Add(DatosBoton)
                GrabaFichero()
            End If
        End Using
        Me.TopMost = Settings.MyConfiguracion.SiempreVisible
    End Sub

    Private Sub mnuAcercaDe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAcercaDe.Click
        Me.TopMost = False
        tjUtilPack.Windows.frmAcercaDe.MostrarAcercaDe(Me, "tjMenu", True)
        Me.TopMost = Settings.MyConfiguracion.SiempreVisible
    End Sub

    ''' <summary>
    ''' The dialog gets the list itself and can reorder it in place. When p_Salir is "OK" in any
    ''' case, the new order is saved, the existing controls are removed without touching the list,
    ''' and everything is rebuilt in that order.
    ''' </summary>
    Private Sub mnuOrdenarBotones_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOrdenarBotones.Click
        Me.TopMost = False
        Using frmOB As New frmOrdenarBotones(m_ListaBotones)
            frmOB.Owner = Me
            frmOB.ShowDialog()
            If frmOB.p_Salir.ToUpper = "OK" Then
                '*** Ha hecho cambios
                GrabaFichero()
                For Each Boton As cDatosBoton In m_ListaBotones
                    BorrarBoton(Boton, False)
                Next
                CrearBotones()
            End If
        End Using
        Me.TopMost = Settings.MyConfiguracion.SiempreVisible
    End Sub

    Private Sub mnuOcultarMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOcultarMenu.Click
        Me.Visible = False
    End Sub

    ''' <summary>
    ''' Hides the window when it starts minimized. Afterwards the enable expression is False both
    ''' when the form has just been hidden and when the option is off, so the timer stops after this
    ''' tick.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        'Esto hay que hacerlo porque el programa se está ejecutando desde son segundos y si se hace en el load no se le pilla 
        'El estado de invisible ya que no le ha dado tiempo ni a hacer el load()
        If mnuEjecutarMinimizado.Checked Then
            Me.Visible = False
            Application.DoEvents()
        End If
        Me.Timer1.Enabled = Me.Visible AndAlso mnuEjecutarMinimizado.Checked
    End Sub

    ''' <summary>
    ''' Applies the transparency saved from the settings while another window has focus.
    ''' </summary>
    Private Sub frmMain_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate
        Opacity = m_Opacidad
    End Sub

    ''' <summary>
    ''' When a newer version is found the form closes before Inicializar, so nothing is loaded or
    ''' started.
    ''' </summary>
    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Busca si hay alguna versión y si la hay sale para que se ejecute la nueva.
        If Comunicaciones.HayVersionNueva() Then
            Me.Close()
        Else
            'Si no hay una versión nueva sigue con la inicialización normal
            Inicializar()
        End If
    End Sub
#End Region

End Class
