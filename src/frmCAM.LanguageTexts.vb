Imports System.IO
Imports System.IO.Ports
Partial Public Class frmCAM
    Inherits System.Windows.Forms.Form

#Region "Language"
    ''' <summary>
    ''' Sets the German captions only. Tooltips come from ToolTip_Inizializza, which picks its texts
    ''' from CodiceLingua, not from which caption routine ran. After a language change, run both or
    ''' captions and tooltips can disagree.
    ''' </summary>
    Private Sub LanguageButtonText_DE()
        ' The four btnENC_ buttons are the signal generator choices. ToolTip_Inizializza describes
        ' them, in this same order, as custom, Hall-sensor simulation, absolute encoder and
        ' incremental encoder generators.
        btnENC_CUSTOM.Text = "Schiedsrichter"
        btnENC_HALL.Text = "Hallensim."
        btnENC_ABS.Text = "Absolut"
        btnENC_INC.Text = "Inkrementell"
        ' Caption of the left-click mode group. The four radCELL options below name the same
        ' behaviours that HandleDynamicCellButtonClick applies through CELLClickMode: invert,
        ' clear to 0, set to 1, and leave the cell unchanged.
        grpCELLClickMode.Text = "Linke Maustaste"
        radCELLToggle.Text = "Invertieren"
        radCELLClear.Text = "Auf 0 setzen"
        radCELLSet.Text = "Auf 1 setzen"
        radCELLNone.Text = "Null"
        grpCAMView.Text = "Kameras anzeigen"
        ' Assigning here replaces whatever percentage the label showed before the language switch.
        lblZoom.Text = "100%"
        ' The zoom symbols and percentage are the same in every language. They are still set here,
        ' so each language routine assigns its full control list on its own.
        btnZoomMinus.Text = "-"
        btnZoomPlus.Text = "+"
        ' The two resolution choices under this group decide how the grid labels its row headers.
        ' In the 8192 mode each row header shows its raw row index, and otherwise it shows quarter
        ' degrees, so these captions describe what the row headers will show.
        grpCAMResolution.Text = "Auflösungskameras"
        ' Caption for the 0.25° mode, 1440 positions per turn. radResolution1 is the 8192-position
        ' mode.
        radResolution2.Text = "0.25 degrees"
        radResolution1.Text = "8192 Schritte"
        ' Assigning Text replaces the whole status text, so any figure shown in this label before
        ' the switch is lost.
        ToolStripStatusLabel1.Text = "Ausgewählte Zellen:"
        ' Toolstrip Menu
        FileToolStripMenuItem1.Text = "&File"
        ' A single & marks the following character as the keyboard access key and is not drawn. A
        ' literal ampersand needs &&.
        NuovoToolStripMenuItem.Text = "&Neu"
        ApriToolStripMenuItem.Text = "&Öffnen"
        SalvaToolStripMenuItem.Text = "&Speichern"
        SalvaconnomeToolStripMenuItem.Text = "Speichern und kommen"
        EsciToolStripMenuItem.Text = "&Exit"
        ModificaToolStripMenuItem.Text = "&Edit"
        AnnullaToolStripMenuItem.Text = "&Cancel"
        RipristinaToolStripMenuItem.Text = "& Wiederholen"
        TagliaToolStripMenuItem.Text = "&Size"
        CopiaToolStripMenuItem.Text = "&Copy"
        IncollaToolStripMenuItem.Text = "&Einfügen"
        SelezionatuttoToolStripMenuItem.Text = "Select &all"
        StrumentiToolStripMenuItem.Text = "&Tools"
        ' Caption of the submenu that holds the two resolution entries assigned just below.
        ResolutionModeToolStripMenuItem.Text = "Auswahl der Auflösung"
        ' These menu entries carry the same two resolution figures as radResolution2 and
        ' radResolution1.
        ToolStripMenu025g.Text = "0.25 °"
        ToolStripMenu8192.Text = "8192"
        ' Here the access key is the question mark itself.
        ToolStripMenuItem.Text = "&?"
        ' The remaining entries of the "?" menu. As elsewhere, a single & marks the access key of
        ' each caption.
        SommarioToolStripMenuItem.Text = "&Zusammenfassung"
        IndiceToolStripMenuItem.Text = "&Index"
        CercaToolStripMenuItem.Text = "&Search"
        InformazionisuToolStripMenuItem.Text = "&About ..."
        '  Toolstrip Button
        NuovoToolStripButton.Text = "&Neu"
        ApriToolStripButton.Text = "&Öffnen"
        SalvaToolStripButton.Text = "&Speichern"
        ' This routine gives the print command a caption only on the toolbar, since no print menu
        ' entry is assigned above.
        StampaToolStripButton.Text = "&Drucken"
        TagliaToolStripButton.Text = "&Größe"
        CopiaToolStripButton.Text = "&Kopieren"
        IncollaToolStripButton.Text = "&Einfügen"
        ckTips.Text = "Vorschläge anzeigen"
        ' Their English tooltips say these three read the setup from the encoder, write it to the
        ' encoder and connect to it.
        btnRead.Text = "Lesen"
        btnWrite.Text = "Schreiben"
        btnConnect.Text = "Verbinden"
        'ContextMenu
        ctxtCAM_WAYRename.Text = "Kamera umbenennen"
        ctxtCAM_WAYClear.Text = "Cam bei 0"
        ctxtCAM_WAYSet.Text = "Cam 1"
        ctxtCAM_WAYToggle.Text = "Cam invertieren"
        ctxtCAM_WAYShift.Text = "Kamera übersetzen ..."
        ctxtCAM_WAYCopy.Text = "Kamera kopieren"
        ctxtCAM_WAYCut.Text = "Kamera schneiden"
        ctxtCAM_WAYPaste.Text = "Cam einfügen"
        ' Password group, whose read and write buttons are captioned next.
        GroupBox1.Text = "PASSWORT"
        btnPWD_Read.Text = "Lesen"
        btnPWD_Write.Text = "Write"
        ' The grpWAYEdit buttons offer shift, invert, set and clear for a cam, the same operations
        ' as the context-menu entries above, so their wording is kept parallel.
        grpWAYEdit.Text = "Cam bearbeiten"
        btnWAYShift.Text = "Übersetzen"
        btnWAYToggle.Text = "Invertieren"
        btnWAYSet.Text = "Auf 1 setzen"
        btnWAYClear.Text = "Auf 0 setzen"
        grpFunctionIncremental.Text = "Sonderfunktionen"
        'Menu Linguaggio
        LanguageToolStripMenuItem.Text = "Sprache"
    End Sub

    ''' <summary>
    ''' Spanish counterpart of LanguageButtonText_DE. It assigns the same controls in the same
    ''' order, so a control added to one routine needs an entry in the other.
    ''' </summary>
    Private Sub LanguageButtonText_ES()
        ' The control list here follows the German routine entry for entry. Comparing the two line
        ' by line shows whether any control was left out of one language.
        btnENC_CUSTOM.Text = "Árbitros"
        btnENC_HALL.Text = "Hall sim."
        btnENC_ABS.Text = "Absoluto"
        btnENC_INC.Text = "Incremental"
        grpCELLClickMode.Text = "Botón izquierdo"
        radCELLToggle.Text = "Invertir"
        radCELLClear.Text = "Establecer en 0"
        radCELLSet.Text = "Establecer en 1"
        radCELLNone.Text = "Nulo"
        grpCAMView.Text = "Ver cámaras"
        lblZoom.Text = "100%"
        btnZoomMinus.Text = "-"
        btnZoomPlus.Text = "+"
        grpCAMResolution.Text = "Resolución"
        radResolution2.Text = "0.25 grados"
        radResolution1.Text = "8192 pasos"
        ToolStripStatusLabel1.Text = "Celdas seleccionadas:"
        'ToolstripMenu
        FileToolStripMenuItem1.Text = "&File"
        NuovoToolStripMenuItem.Text = "&Nuevo"
        ApriToolStripMenuItem.Text = "&Abrir"
        SalvaToolStripMenuItem.Text = "&Guardar"
        SalvaconnomeToolStripMenuItem.Text = "Guardar y venir"
        EsciToolStripMenuItem.Text = "&Salida"
        ModificaToolStripMenuItem.Text = "&Editar"
        AnnullaToolStripMenuItem.Text = "&Cancelar"
        RipristinaToolStripMenuItem.Text = "&Repetición"
        TagliaToolStripMenuItem.Text = "&Tamaño"
        CopiaToolStripMenuItem.Text = "&Copiar"
        IncollaToolStripMenuItem.Text = "&Pasta"
        SelezionatuttoToolStripMenuItem.Text = "Seleccionar y &todo"
        StrumentiToolStripMenuItem.Text = "&Instrumentos"
        ResolutionModeToolStripMenuItem.Text = "Selección de resolución"
        ToolStripMenu025g.Text = "0.25°"
        ToolStripMenu8192.Text = "8192"
        ToolStripMenuItem.Text = "&?"
        SommarioToolStripMenuItem.Text = "&Resumen"
        IndiceToolStripMenuItem.Text = "&Índice"
        CercaToolStripMenuItem.Text = "&Buscar"
        InformazionisuToolStripMenuItem.Text = "&Acerca de ..."
        'Toolstrip Button
        NuovoToolStripButton.Text = "&Nuevo"
        ApriToolStripButton.Text = "&Abrir"
        SalvaToolStripButton.Text = "&Guardar"
        StampaToolStripButton.Text = "&Prensa"
        TagliaToolStripButton.Text = "&Tamaño"
        CopiaToolStripButton.Text = "&Copiar"
        IncollaToolStripButton.Text = "&Pasta"
        ckTips.Text = "Mostrar sugerencias"
        btnRead.Text = "Leer"
        btnWrite.Text = "Escribir"
        btnConnect.Text = "Conectar"
        'ContextMenu
        ctxtCAM_WAYRename.Text = "Cambiar nombre de cámara"
        ctxtCAM_WAYClear.Text = "Cámara a 0"
        ctxtCAM_WAYSet.Text = "Cámara 1"
        ctxtCAM_WAYToggle.Text = "Invertir cámara"
        ctxtCAM_WAYShift.Text = "Traducir cámara ..."
        ctxtCAM_WAYCopy.Text = "Copiar cámara"
        ctxtCAM_WAYCut.Text = "Cut Cam"
        ctxtCAM_WAYPaste.Text = "Pegar cámara"
        ' Password group caption, paired with the read and write captions that follow as in the
        ' German routine.
        GroupBox1.Text = "CONTRASEÑA"
        btnPWD_Read.Text = "Leer"
        btnPWD_Write.Text = "Escribir"
        grpWAYEdit.Text = "Editar cámara"
        btnWAYShift.Text = "Traducir"
        btnWAYToggle.Text = "Invertir"
        btnWAYSet.Text = "Establecer en 1"
        btnWAYClear.Text = "Establecer en 0"
        grpFunctionIncremental.Text = "Funciones especiales"
        'Menu Linguaggio
        LanguageToolStripMenuItem.Text = "Idioma"
    End Sub

    ''' <summary>
    ''' Sets the tooltips for the language held in CodiceLingua. All four cases cover the same
    ''' controls, so switching language overwrites every tooltip set here. Keep the four lists in
    ''' step when a control is added. Controls not listed here, such as ckTips, btnPWD_Read and
    ''' btnPWD_Write, get no tooltip from this routine.
    ''' </summary>
    Private Sub ToolTip_Inizializza()

        ' Only values 0 to 3 have a case. Any other CodiceLingua value sets no tooltip, so every
        ' control keeps whatever tooltip it had before the call.
        Select Case CodiceLingua
            ' CodiceLingua 0 gives the English tooltips. Every case starts with the two resolution
            ' radio buttons and ends with the connect, write and read buttons.
            Case 0
                'ENGLISH LANGUAGE
                ToolTip1.SetToolTip(radResolution1, "Resolution 8192 positions")
                ' 1440 positions come from 360° / 0.25° per step. The 8192 mode gives 360 / 8192 ≈
                ' 0.044° per step.
                ToolTip1.SetToolTip(radResolution2, "Resolution 0.25° - 1440 positions")
                ToolTip1.SetToolTip(grpCAMResolution, "Cam resolution selection")
                ToolTip1.SetToolTip(grpCELLClickMode, "Define mouse right click functions")
                ToolTip1.SetToolTip(btnENC_CUSTOM, "Custom Signals generator")
                ToolTip1.SetToolTip(btnENC_HALL, "Motor Feedback Signals generator")
                ToolTip1.SetToolTip(btnENC_ABS, "Absolute Encoder Signals generator")
                ToolTip1.SetToolTip(btnENC_INC, "Incremental Encoder Signals generator")
                ' This is the second call for grpCELLClickMode in this case. SetToolTip replaces
                ' the text of a control, so only the last call made for a control is the one
                ' shown.
                ToolTip1.SetToolTip(grpCELLClickMode, "Define mouse right click functions")
                ToolTip1.SetToolTip(radCELLToggle, "Negate cell on click")
                ToolTip1.SetToolTip(radCELLClear, "Set to 0 on click")
                ToolTip1.SetToolTip(radCELLSet, "Set to 1 on click")
                ToolTip1.SetToolTip(radCELLNone, "No change on click")
                ToolTip1.SetToolTip(grpCAMView, "CAM view and editing panel")
                ToolTip1.SetToolTip(pbZoomDimensione, "Showed positions")
                ToolTip1.SetToolTip(pbZoomEti, "WAYs view graduation")
                ToolTip1.SetToolTip(pbCAM_Etichette, "WAYs numbers")
                ToolTip1.SetToolTip(pbCAM, "WAYs Zoom view and selection")
                ' These tooltips apply only to the container panels. Table_Inizialize gives each
                ' dynamic cell, row and column button its own fixed English tooltip when it
                ' creates it, and this routine leaves those unchanged in every language.
                ToolTip1.SetToolTip(panelCol, "WAYs names and editing")
                ToolTip1.SetToolTip(panelRow, "Showed positions")
                ToolTip1.SetToolTip(panelCAM, "Cell view")
                ' radResolution2 and radResolution1 already got these same texts at the top of
                ' this case, so repeating the calls leaves the result unchanged.
                ToolTip1.SetToolTip(radResolution2, "Resolution 0.25° - 1440 positions")
                ToolTip1.SetToolTip(radResolution1, "Resolution 8192 positions")
                ToolTip1.SetToolTip(btnConnect, "Connect to ENCODER")
                ToolTip1.SetToolTip(btnWrite, "Write setup into ENCODER")
                ToolTip1.SetToolTip(btnRead, "Read setup from ENCODER")
            ' Italian texts. Unlike case 0, each control is set only once in this case.
            Case 1
                'ITALIAN LANGUAGE
                ToolTip1.SetToolTip(radResolution1, "Risoluzione camme 8192 posizioni per giro")
                ToolTip1.SetToolTip(radResolution2, "Resolution camme 0.25°, cioè 1440 posizioni per giro")
                ToolTip1.SetToolTip(grpCAMResolution, "Selezione della risoluzione delle camme")
                ToolTip1.SetToolTip(grpCELLClickMode, "Definizione dalla funzione del tasto sinistro del mouse")
                ToolTip1.SetToolTip(btnENC_CUSTOM, "Creazione di segnali arbitrari")
                ToolTip1.SetToolTip(btnENC_HALL, "Creazione dei segnali per la simulazione delle sonde di hall")
                ToolTip1.SetToolTip(btnENC_ABS, "Creazione di segnali tipo encoder Assoluto")
                ToolTip1.SetToolTip(btnENC_INC, "Creazione di segnali tipo encoder Incrementale")
                ToolTip1.SetToolTip(radCELLToggle, "Inversione della cella ad ogni pressione del tasto sinistro")
                ToolTip1.SetToolTip(radCELLClear, "Imposta a 0 la cella alla pressione del tasto sinistro")
                ToolTip1.SetToolTip(radCELLSet, "Imposta a 1 la cella alla pressione del tasto sinistro")
                ToolTip1.SetToolTip(radCELLNone, "Tasto sinistro disabilitato")
                ToolTip1.SetToolTip(grpCAMView, "Visualizzazione e modifica delle camme")
                ToolTip1.SetToolTip(pbZoomDimensione, "Posizioni visibili")
                ToolTip1.SetToolTip(pbZoomEti, "Elenco posizioni")
                ToolTip1.SetToolTip(pbCAM_Etichette, "Numeri delle camme")
                ToolTip1.SetToolTip(pbCAM, "Ingrandimento e selezione delle camme")
                ToolTip1.SetToolTip(panelCol, "Modifica globale camma e rinomina")
                ToolTip1.SetToolTip(panelRow, "Posizini visualizzate")
                ToolTip1.SetToolTip(panelCAM, "Vista delle celle")
                ToolTip1.SetToolTip(btnConnect, "Collega ENCODER")
                ToolTip1.SetToolTip(btnWrite, "Invia parametri all'ENCODER")
                ToolTip1.SetToolTip(btnRead, "Legge i parametri dell'ENCODER")

            ' CodiceLingua 2 gives the German tooltips, which pair with LanguageButtonText_DE.
            ' Running that routine while CodiceLingua holds another code leaves German captions
            ' next to tooltips in a different language.
            Case 2
                'GERMAN LANGUAGE
                ToolTip1.SetToolTip(radResolution1, "Auflösung Nocken 8192 Positionen pro Umdrehung")
                ToolTip1.SetToolTip(radResolution2, "Auflösung Nocken 0,25 °, dh 1440 Positionen pro Umdrehung")
                ToolTip1.SetToolTip(grpCAMResolution, "Auswahl der Nockenauflösung")
                ToolTip1.SetToolTip(grpCELLClickMode, "Definition von der Funktion der linken Maustaste")
                ToolTip1.SetToolTip(btnENC_CUSTOM, "Beliebige Signale erzeugen")
                ToolTip1.SetToolTip(btnENC_HALL, "Erzeugung von Signalen zur Simulation von Hallsonden")
                ToolTip1.SetToolTip(btnENC_ABS, "Erstellen von Absolutwertgebersignalen")
                ToolTip1.SetToolTip(btnENC_INC, "Erstellen von Inkrementalgebersignalen")
                ToolTip1.SetToolTip(radCELLToggle, "Zellinversion bei jedem Drücken der linken Taste")
                ToolTip1.SetToolTip(radCELLClear, "Setzen Sie die Zelle auf die linke Taste und drücken Sie auf 0")
                ToolTip1.SetToolTip(radCELLSet, "Setzen Sie die Zelle auf den linken Tastendruck auf 1")
                ToolTip1.SetToolTip(radCELLNone, "Linke Taste deaktiviert")
                ToolTip1.SetToolTip(grpCAMView, "Anzeigen und Ändern von Cams")
                ToolTip1.SetToolTip(pbZoomDimensione, "Sichtbare Positionen")
                ToolTip1.SetToolTip(pbZoomEti, "Liste der Positionen")
                ToolTip1.SetToolTip(pbCAM_Etichette, "Cam numbers")
                ToolTip1.SetToolTip(pbCAM, "Vergrößerung und Auswahl der Nocken")
                ToolTip1.SetToolTip(panelCol, "Globale Cam und Umbenennung ändern")
                ToolTip1.SetToolTip(panelRow, "Posizini eingesehen")
                ToolTip1.SetToolTip(panelCAM, "Zellenansicht")
                ToolTip1.SetToolTip(btnConnect, "Connect ENCODER")
                ToolTip1.SetToolTip(btnWrite, "Parameter an den ENCODER senden")
                ToolTip1.SetToolTip(btnRead, "Lesen der ENCODER-Parameter")
            ' CodiceLingua 3 gives the Spanish tooltips, which pair with LanguageButtonText_ES in
            ' the same way as case 2 pairs with the German routine.
            Case 3
                'SPANISH LANGUAGE
                ToolTip1.SetToolTip(radResolution1, "La resolución tiene 8192 posiciones por revolución")
                ToolTip1.SetToolTip(radResolution2, "Resolución de levas 0.25 °, es decir, 1440 posiciones por revolución")
                ToolTip1.SetToolTip(grpCAMResolution, "Selección de la resolución de la leva")
                ToolTip1.SetToolTip(grpCELLClickMode, "Definición desde la función del botón izquierdo del mouse")
                ToolTip1.SetToolTip(btnENC_CUSTOM, "Crear señales arbitrarias")
                ToolTip1.SetToolTip(btnENC_HALL, "Creación de señales para la simulación de sondas hall")
                ToolTip1.SetToolTip(btnENC_ABS, "Creación de señales de codificador absoluto")
                ToolTip1.SetToolTip(btnENC_INC, "Creación de señales de codificador incremental")
                ToolTip1.SetToolTip(radCELLToggle, "Inversión de celda con cada pulsación del botón izquierdo")
                ToolTip1.SetToolTip(radCELLClear, "Establezca la celda en el botón izquierdo presione a 0")
                ToolTip1.SetToolTip(radCELLSet, "Establezca la celda en el botón izquierdo presione a 1")
                ToolTip1.SetToolTip(radCELLNone, "Botón izquierdo deshabilitado")
                ToolTip1.SetToolTip(grpCAMView, "Ver y modificar cámaras")
                ToolTip1.SetToolTip(pbZoomDimensione, "Posiciones visibles")
                ToolTip1.SetToolTip(pbZoomEti, "Lista de posiciones")
                ToolTip1.SetToolTip(pbCAM_Etichette, "Números de cámara")
                ToolTip1.SetToolTip(pbCAM, "Ampliación y selección de las cámaras")
                ToolTip1.SetToolTip(panelCol, "Cambio global de cámara y cambio de nombre")
                ToolTip1.SetToolTip(panelRow, "Posizini visto")
                ToolTip1.SetToolTip(panelCAM, "Vista de celda")
                ToolTip1.SetToolTip(btnConnect, "Conectar CODIFICATOR")
                ToolTip1.SetToolTip(btnWrite, "Enviar parámetros al CODIFICADOR")
                ToolTip1.SetToolTip(btnRead, "Lea los parámetros de ENCODER")
        End Select

    End Sub
#End Region

End Class
