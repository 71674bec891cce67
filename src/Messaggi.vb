''' <summary>
''' Holds the program's user-facing texts as four-entry string arrays, one entry per language, plus
''' functions that build a way-specific text on each call. Callers pick a text by indexing an array,
''' or by calling a function, with the same language number, so every array must keep the same
''' language order. The functions read the shared ActualCol field, so that field must be set to the
''' way being worked on before the text is requested. ActualRow is declared here but none of this
''' module's code reads it.
''' </summary>
Module Messaggi

    'Public Dim
    Public ActualRow As Integer
    ''' <summary>
    ''' The field is public and shared with the rest of the program. The rename, copy, paste and
    ''' shift functions below concatenate its current value into their text, so a stale value names
    ''' the wrong way, and the default of 0 shows as way 0.
    ''' </summary>
    Public ActualCol As Integer

    ''' <summary>
    ''' As the texts show, the index order is English 0, Italian 1, German 2 and Spanish 3. An index
    ''' outside 0 to 3 raises IndexOutOfRangeException at the caller, so a new language needs an
    ''' entry appended to every array and to every function below.
    ''' </summary>
    Public msg_ENC_PROG_OK() As String = {"Encoder programmed", "Encoder programmato", "Encoder programmiert", "Codificador programado"}
    Public msg_ENC_PROG_ERROR() As String = {"Encoder comunication Error", "Errore di comunicazione con l'Encoder", "Encoder-Kommunikationsfehler", "Error de comunicación del codificador"}
    ''' <summary>
    ''' BitwiseFunctions.msg_GET returns an entry of this array, so that function and direct
    ''' indexing give the same text for a language number.
    ''' </summary>
    Public msg_ENC_NOT_CONNECTED() As String = {"R Encoder not found, check yuor USB cable", "Encoder R non trovato, verificare il cavo USB", "R Encoder nicht gefunden. Überprüfen Sie Ihr USB-Kabel", "R Codificador no encontrado, verifique su cable USB"}
    ''' <summary>
    ''' Line breaks come from vbLf. The English entry joins its parts with + and the others use
    ''' &amp;; both give the same concatenated string here because every operand is a String.
    ''' </summary>
    Public msg_RESOLUTION_CHANGE() As String = {"Do you want to change CAM resolution?" + vbLf + "All CAM infromation will be resetted!", "Cambiare al risoluzione delle camme?" & vbLf & "Tutti i dati delle camme saranno cancellati!", "Ändern Sie die Auflösung der Nocken?" & vbLf & "Alle Cam-Daten werden gelöscht!", "Cambiar a la resolución de las levas?" & vbLf & "Todos los datos de la cámara serán eliminados!"}
    Public msg_ATTENTION() As String = {"Attention", "Attenzione", "Vorsicht", "Precaución"}
    Public msg_CAM_NOT_ALLOWED() As String = {"Connected device doesn't support CAM", "Il dispositivo collegato non supporta le CAM", "Das angeschlossene Gerät unterstützt kein CAM", "El dispositivo conectado no es compatible con CAM"}
    Public msg_WRONG_FIRMWARE() As String = {"Connected R Encoder Firmware is not supported by this software release", "Il firmware del dispositivo connesso non è supportato da questa revisione del software", "Das angeschlossene Firmware wird von dieser Softwareversion nicht unterstützt", "El firmware del dispositivo conectado no es compatible con esta versión de software"}
    Public msg_ENC_File() As String = {"Opened file contains ENCODER data, GUI will switch to ENCODER", "Il file aperto contiene un setup per ENCODER, il software passa alla modalità ENCODER", "Geöffnete Datei enthält ENCODER-Daten, GUI wechselt zu ENCODER", "El archivo abierto contiene datos de ENCODER, la GUI cambiará a ENCODER"}
    Public msg_CAM_File() As String = {"Opened file contains CAM data, GUI will switch to CAM", "Il file aperto contiene un setup per encoder CAM, il software passa alla modalità CAM", "Geöffnete Datei enthält CAM-Daten, GUI wechselt zu CAM", "El archivo abierto contiene datos CAM, la GUI cambiará a CAM"}
    Public msg_CAM_Read_OK() As String = {"CAM Data readed successfully", "I dati CAM sono stati letti correttamente", "CAM-Daten erfolgreich gelesen", "Los datos del dispositivo CAM se leyeron correctamente"}
    Public msg_CAM_Overwritten() As String = {"Any information on selected WAY will overwrited by Incremental signals, as selected." + vbLf + "Continue?", "I dati presenti sulle camme selelzionate saranno sovrascritti dai segnali incrementali." & vbLf & "Continuare?", "Alle Informationen über den ausgewählten WEG werden durch die ausgewählten inkrementellen Signale überschrieben. " & vbLf & " Weiter?", "Cualquier información sobre la VÍA seleccionada se sobrescribirá con señales incrementales, según se haya seleccionado. " & vbLf & "Continuar?"}
    ''' <summary>
    ''' All four entries hold the same English text, so the language number changes nothing for this
    ''' message; translating it means replacing entries 1 to 3 only.
    ''' </summary>
    Public msg_NEW_File() As String = {"Starting New File will delete all CAM information." & vbLf & "Continue?", "Starting New File will delete all CAM information." & vbLf & "Continue?", "Starting New File will delete all CAM information." & vbLf & "Continue?", "Starting New File will delete all CAM information." & vbLf & "Continue?"}
    Public msg_SAVE_BEFORE_EXIT() As String = {"Save changes before exit?", "Salvare i dati prima di uscire?", "Speichern Sie die Änderungen vor dem Beenden?", "Guardar cambios antes de salir?"}
    Public msg_OPEN_File_Error() As String = {"Selected file contains INCREMENTAL Encoder data," & vbLf & "select right CAM Encoder file", "Il file selezionato contiene dati per ENCODER Incrementale," & vbLf & "selezionare un file con dati CAM", "Die ausgewählte Datei enthält INCREMENTAL Encoder-Daten. Wählen Sie mit " & vbLf & " die richtige CAM Encoder-Datei aus", "El archivo seleccionado contiene datos de codificador INCREMENTALES, " & vbLf & " seleccione el archivo de codificador CAM derecho"}

    ''' <summary>
    ''' This is a fixed word with no way number; the prompt that names the way comes from
    ''' msg_WAY_RENAME.
    ''' </summary>
    Public msg_RENAME() As String = {"Rename", "Rinomina", "Umbenennen", "Rebautizar"}

    ''' <summary>
    ''' The five-character limit appears here only as wording in the prompt; this module holds no
    ''' check of the length. This text and the copy, paste and shift texts are built at each call,
    ''' so they name the way in ActualCol at that time.
    ''' </summary>
    Public Function msg_WAY_RENAME(ByVal Lingua As Integer) As String
        ' A fresh four-element array is built and indexed by Lingua. With ActualCol 3 and Lingua
        ' 0, the result is "Type the new name of WAY3." then a line feed and "(max 5 chars)".
        Return (New String() {"Type the new name of WAY" & ActualCol & "." & vbLf & "(max 5 chars)", "Scrivere il nuovo nome della camma " & ActualCol & "." & vbLf & "(max 5 caratteri)", "Schreiben Sie den neuen Namen der Kamera" & ActualCol & "." & vbLf & "(max 5 chars)", "Type the new WAY" & ActualCol & " name." & vbLf & "(max 5 chars)"})(Lingua)
    End Function
    ''' <summary>
    ''' These three confirmations carry no way number, unlike the built texts around them, so they
    ''' stay fixed arrays and do not depend on ActualCol.
    ''' </summary>
    Public msg_WAY_CLEAR() As String = {"Set to 0 whole WAY?", "Impostare a 0 tutta la camma?", "Stellen Sie die gesamte Kamera auf 0?", "Establecer toda la cámara a 0?"}
    Public msg_WAY_SET() As String = {"Set to 1 whole WAY?", "Impostare a 1 tutta la camma?", "Stellen Sie die gesamte Kamera auf 1?", "Establecer toda la cámara a 1?"}
    Public msg_WAY_TOGGLE() As String = {"Are you sure to Negate whole WAY?", "Invertire tutta la camma", "Drehen Sie die ganze Kamera um", "Invierta toda la cámara"}
    Public Function msg_WAY_COPY(ByVal Lingua As Integer) As String
        ' This text is built the same way as the rename text; with ActualCol 2 and Lingua 0 the
        ' result is "WAY #2 is been correcly copied".
        Return (New String() {"WAY #" & ActualCol & " is been correcly copied", "La camma #" & ActualCol & "è stata copiata correttamente", "Die Cam #" & ActualCol & "wurde korrekt kopiert", "La cámara #" & ActualCol & "se copió correctamente"})(Lingua)
    End Function
    Public Function msg_WAY_PASTE(ByVal Lingua As Integer) As String
        ' With ActualCol 4 the English entry reads "Overwrite WAY #4?". Only the question is built
        ' here; nothing in this module changes any way data.
        Return (New String() {"Overwrite WAY #" & ActualCol & "?", "Sovrascrivere la camma #" & ActualCol & "?", "Cam überschreiben #" & ActualCol & "?", "Sobrescribir la cámara #" & ActualCol & "?"})(Lingua)
    End Function
    Public Function msg_WAY_SHIFT(ByVal Lingua As Integer) As String
        ' Each entry has a line feed after its first phrase. With ActualCol 1 and Lingua 1, the
        ' result is "Inserire il numero di posizioni da scorrere", a line feed, then " per la
        ' camma #1".
        Return (New String() {"Enter the number of positions to" & vbLf & " the WAY" & ActualCol & " name.", "Inserire il numero di posizioni da scorrere" & vbLf & " per la camma #" & ActualCol, "Geben Sie die Anzahl der zu scrollenden Positionen ein" & vbLf & " für die cam #" & ActualCol, "Ingrese el número de posiciones para desplazarse" & vbLf & " para la cámara #" & ActualCol})(Lingua)
    End Function
    Public msg_WRONG_CHANNEL() As String = {"Selected WAY is assigned to another channel", "La camma selezionata è già assegnata ad un altro canale", "Die ausgewählte Kamera ist bereits einem anderen Kanal zugeordnet", "La cámara seleccionada ya está asignada a otro canal"}
    ''' <summary>
    ''' The resolution figures 0.25° and 8192 steps appear only inside the texts; no code in this
    ''' module uses or checks them.
    ''' </summary>
    Public msg_WRONG_RESOLUTION() As String = {"CAM View is been switched to Angle Mode Resolution (0.25°)." & vbLf & "this function is available only in Full Mode Resolution.", "La risoluzione è stata impostata in angoli (0.25°)." & vbLf & "La funziona è disponibile solo alla risoluzione di 8192 passi.", "Die Auflösung wurde in Winkeln (0,25 °) eingestellt." & vbLf & "Die funktio ist nur bei einer Auflösung von 8192 Schritten verfügbar.", "La resolución se estableció en ángulos (0.25 °)." & vbLf & "La función está disponible con una resolución de 8192 pasos."}
    Public msg_FUNC_DISABLED() As String = {"Function disabled", "Funzione disabilitata", "Funktion deaktiviert", "Función deshabilitada"}
    Public msg_CUSTOM_UNSAVED() As String = {"There are unsaved changes, by closing" & vbLf & "window will discharge those changes." & vbLf & "Continue?", "Ci sono cambiamenti non salvati, chiudendo" & vbLf & "la finestra tutti i cambiamenti verrano persi." & vbLf & " Continuare?", "Es gibt nicht gespeicherte Änderungen, wenn" & vbLf & "das Fenster geschlossen wird, gehen alle Änderungen verloren." & vbLf & "Weiter?", "Hay cambios sin guardar, al cerrar" & vbLf & "la ventana se perderán todos los cambios." & vbLf & "¿Continuar?"}
    ''' <summary>
    ''' Several entries span two or three lines through vbLf, so the wording here sets the line
    ''' layout the caller receives.
    ''' </summary>
    Public msg_CUSTOM_MODE() As String = {"CUSTOM signals resolution 8192 can be used only if also CAM VIEW is set to 8192 steps," & vbLf & "'Add' button is thus disabled.", "La risoluzione di 8192 passi può essere usata solo se anche la finestra principale è impostata a 8192 passi" & vbLf & "il pulsnate 'Aggiungi' è quindi disabilitato.", "Die Auflösung von 8192 Schritten kann nur verwendet werden, wenn das Hauptfenster ebenfalls auf 8192 Schritte eingestellt ist" & vbLf & "das pulsnate 'Hinzufügen' ist daher deaktiviert.", "La resolución de 8192 pasos solo se puede usar si la ventana principal también está configurada en 8192 pasos" & vbLf & "the pulsnate 'Agregar' por lo tanto está deshabilitado."}
    Public msg_CUSTOM_MODE_CHANGE() As String = {"Change Resolution", "Cambio Risoluzione", "Ändern Sie die Auflösung", "Cambiar resolución"}
    Public msg_CUSTOM_IMPORT() As String = {"This operation will erase Waveform on Waveform Scope." & vbLf & "Continue?", "Questa operazione sostituirà il segnale attuale." & vbLf & "Continuare?", "Diese Operation ersetzt das aktuelle Signal." & vbLf & "Weiter?", "Esta operación reemplazará la señal actual." & vbLf & "¿Continuar?"}
    ''' <summary>
    ''' The _TITLE arrays hold short texts beside the longer messages of the same stem, and they
    ''' follow the same four-entry language order.
    ''' </summary>
    Public msg_CUSTOM_IMPORT_TITLE() As String = {"Import WAY from CAM View", "Importare Camma", "Cam importieren", "Importar leva"}
    Public msg_CLEAR() As String = {"This operation will entirely set to 0 Waveform Scope." & vbLf & "Continue?", "Questa operazione azzererà il segnale attuale." & vbLf & "Continuare?", "Dieser Vorgang setzt das aktuelle Signal zurück." & vbLf & "Weiter?", "Esta operación restablecerá la señal actual." & vbLf & "¿Continuar?"}
    Public msg_CLEAR_TITLE() As String = {"Clear Waveform", "Azzera segnale", "Signal zurücksetzen", "Restablecer señal"}
    Public msg_CSV_LOADED() As String = {"CSV file is been correctly loaded." & vbLf & "Waveform scope is also been updated.", "Il file CSV è stato caricato correttamente." & vbLf & "Il grafico del segnale è stato aggiornato.", "Die CSV - Datei wurde erfolgreich hochgeladen." & vbLf & "Der Signaldiagramm wurde aktualisiert.", "El archivo CSV se ha cargado correctamente." & vbLf & "El gráfico de señal ha sido actualizado."}
    Public msg_CSV_LOADED_TITLE() As String = {"CSV File Loaded", "File CSV caricato", "CSV-Datei geladen", "Archivo CSV cargado"}
    Public msg_CSV_ERROR() As String = {"Check your file to solve problem.", "Controllare il file selezionato", "Überprüfen Sie die ausgewählte Datei", "Comprueba el archivo seleccionado"}
    Public msg_CSV_ERROR_TITLE() As String = {"CSV File Error", "Errore file CSV", "CSV-Dateifehler", "Error de archivo CSV"}
    Public msg_CUSTOM_RESOLUTION() As String = {"Resolution Change", "Cambio Risoluzione", "Auflösung ändern", "Cambiar resolución"}
    Public msg_HALL_ENC() As String = {"HALL Signals", "Simulazione HALL", "HALL-Simulation", "Simulación HALL"}
    Public msg_WAY_OVERWRITE() As String = {"All data on selected WAYs will be overwritten by generated signals." & vbLf & "Continue?", "Tutti i dati presenti sulle camme selezionate saranno sostituiti dai segnali generati" & vbLf & "Continuare?", "Alle auf den ausgewählten Nocken vorhandenen Daten werden durch des aus den erzeugten Signalen" & vbLf & "Weiter?", "Todos los datos presentes en las cámaras seleccionadas serán reemplazados por de las señales generadas" & vbLf & "¿Continuar?"}
    Public msg_POLES() As String = {"poles", "poli", "Pol", "polo"}
    Public msg_INC_ENC() As String = {"INCREMENTAL Encoder", "Encoder Incrementale", "Inkrementalgeber", "Codificador incremental"}
    ''' <summary>
    ''' Like the other arrays, these are public mutable fields, so an element changed anywhere in
    ''' the program changes the text that every later caller gets.
    ''' </summary>
    Public msg_ABS_ENC() As String = {"ABS Encoder", "Encoder Assoluto", "Absolutwertgeber", "Codificador absoluto"}

End Module
