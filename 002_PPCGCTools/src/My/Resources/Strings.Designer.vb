Namespace My.Resources
    
    '''<summary>
    '''  Eine stark typisierte Ressourcenklasse zum Suchen von lokalisierten Zeichenfolgen usw.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Class Strings
        
        Private Shared resourceMan As Global.System.Resources.ResourceManager
        
        Private Shared resourceCulture As Global.System.Globalization.CultureInfo
        
        <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
        Friend Sub New()
            MyBase.New
        End Sub
        
        '''<summary>
        '''  Gibt die zwischengespeicherte ResourceManager-Instanz zurück, die von dieser Klasse verwendet wird.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("PPC_GC_Tools.Strings", GetType(Strings).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        '''<summary>
        '''  Überschreibt die CurrentUICulture-Eigenschaft des aktuellen Threads für alle
        '''  Ressourcenzuordnungen, die diese stark typisierte Ressourcenklasse verwenden.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Shared Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = value
            End Set
        End Property
        
        Friend Shared ReadOnly Property strArchived() As String
            Get
                Return ResourceManager.GetString("strArchived", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strAreYouSure() As String
            Get
                Return ResourceManager.GetString("strAreYouSure", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strAutosaveInProgress() As String
            Get
                Return ResourceManager.GetString("strAutosaveInProgress", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strBase() As String
            Get
                Return ResourceManager.GetString("strBase", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strBearing() As String
            Get
                Return ResourceManager.GetString("strBearing", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strBinary() As String
            Get
                Return ResourceManager.GetString("strBinary", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strBy() As String
            Get
                Return ResourceManager.GetString("strBy", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strCA() As String
            Get
                Return ResourceManager.GetString("strCA", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strCalculate() As String
            Get
                Return ResourceManager.GetString("strCalculate", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strCalculationDone() As String
            Get
                Return ResourceManager.GetString("strCalculationDone", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strChange() As String
            Get
                Return ResourceManager.GetString("strChange", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strChooseCenter() As String
            Get
                Return ResourceManager.GetString("strChooseCenter", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strCO() As String
            Get
                Return ResourceManager.GetString("strCO", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strCouldntSaveHTML() As String
            Get
                Return ResourceManager.GetString("strCouldntSaveHTML", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strCounter() As String
            Get
                Return ResourceManager.GetString("strCounter", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strCountry() As String
            Get
                Return ResourceManager.GetString("strCountry", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strCrossfoot() As String
            Get
                Return ResourceManager.GetString("strCrossfoot", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strDatabase() As String
            Get
                Return ResourceManager.GetString("strDatabase", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strDB() As String
            Get
                Return ResourceManager.GetString("strDB", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strDE() As String
            Get
                Return ResourceManager.GetString("strDE", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strDecimal() As String
            Get
                Return ResourceManager.GetString("strDecimal", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strDecrypt() As String
            Get
                Return ResourceManager.GetString("strDecrypt", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strDelete() As String
            Get
                Return ResourceManager.GetString("strDelete", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strDeleteNote() As String
            Get
                Return ResourceManager.GetString("strDeleteNote", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strDetailsAreFrom() As String
            Get
                Return ResourceManager.GetString("strDetailsAreFrom", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strDigit() As String
            Get
                Return ResourceManager.GetString("strDigit", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strDistanceAndAngle() As String
            Get
                Return ResourceManager.GetString("strDistanceAndAngle", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strDoYouWantToSaveYourNote() As String
            Get
                Return ResourceManager.GetString("strDoYouWantToSaveYourNote", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strEnterFormula() As String
            Get
                Return ResourceManager.GetString("strEnterFormula", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strEnterValue() As String
            Get
                Return ResourceManager.GetString("strEnterValue", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strError() As String
            Get
                Return ResourceManager.GetString("strError", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErrorConvertingFromBase() As String
            Get
                Return ResourceManager.GetString("strErrorConvertingFromBase", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strFromBase() As String
            Get
                Return ResourceManager.GetString("strFromBase", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strHasCorrected() As String
            Get
                Return ResourceManager.GetString("strHasCorrected", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strHasValue() As String
            Get
                Return ResourceManager.GetString("strHasValue", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strHexadecimal() As String
            Get
                Return ResourceManager.GetString("strHexadecimal", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strHiddenOn() As String
            Get
                Return ResourceManager.GetString("strHiddenOn", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strHints() As String
            Get
                Return ResourceManager.GetString("strHints", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strHintsLink() As String
            Get
                Return ResourceManager.GetString("strHintsLink", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strHT() As String
            Get
                Return ResourceManager.GetString("strHT", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strHTMLViewer() As String
            Get
                Return ResourceManager.GetString("strHTMLViewer", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strInfoHTM() As String
            Get
                Return ResourceManager.GetString("strInfoHTM", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Strings_de() As String
            Get
                Return ResourceManager.GetString("Strings_de", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Strings_de_Designer() As String
            Get
                Return ResourceManager.GetString("Strings_de_Designer", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strIntersection() As String
            Get
                Return ResourceManager.GetString("strIntersection", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strInvalidInput() As String
            Get
                Return ResourceManager.GetString("strInvalidInput", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strIsPrimeNumber() As String
            Get
                Return ResourceManager.GetString("strIsPrimeNumber", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strIsTheArabicNumber() As String
            Get
                Return ResourceManager.GetString("strIsTheArabicNumber", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strJustIVXLCDM() As String
            Get
                Return ResourceManager.GetString("strJustIVXLCDM", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strKeyToShort() As String
            Get
                Return ResourceManager.GetString("strKeyToShort", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strLanguage() As String
            Get
                Return ResourceManager.GetString("strLanguage", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strLatitude() As String
            Get
                Return ResourceManager.GetString("strLatitude", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strLetter() As String
            Get
                Return ResourceManager.GetString("strLetter", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strLetters() As String
            Get
                Return ResourceManager.GetString("strLetters", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strLogsFor() As String
            Get
                Return ResourceManager.GetString("strLogsFor", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strLogType() As String
            Get
                Return ResourceManager.GetString("strLogType", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strLongitude() As String
            Get
                Return ResourceManager.GetString("strLongitude", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strMissing() As String
            Get
                Return ResourceManager.GetString("strMissing", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strNO() As String
            Get
                Return ResourceManager.GetString("strNO", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strNoCacheSelected() As String
            Get
                Return ResourceManager.GetString("strNoCacheSelected", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strNoFilesTxt() As String
            Get
                Return ResourceManager.GetString("strNoFilesTxt", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strNoHints() As String
            Get
                Return ResourceManager.GetString("strNoHints", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strNoIntersection() As String
            Get
                Return ResourceManager.GetString("strNoIntersection", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strNotANumber() As String
            Get
                Return ResourceManager.GetString("strNotANumber", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strNotepad() As String
            Get
                Return ResourceManager.GetString("strNotepad", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strNoTravelbugs() As String
            Get
                Return ResourceManager.GetString("strNoTravelbugs", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strNotWorkingWithCombobox() As String
            Get
                Return ResourceManager.GetString("strNotWorkingWithCombobox", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strNoValue() As String
            Get
                Return ResourceManager.GetString("strNoValue", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strNumber() As String
            Get
                Return ResourceManager.GetString("strNumber", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strOctal() As String
            Get
                Return ResourceManager.GetString("strOctal", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strOnlineWaypointURL() As String
            Get
                Return ResourceManager.GetString("strOnlineWaypointURL", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strPlace() As String
            Get
                Return ResourceManager.GetString("strPlace", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strPoint1() As String
            Get
                Return ResourceManager.GetString("strPoint1", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strPoint2() As String
            Get
                Return ResourceManager.GetString("strPoint2", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strPostalCode() As String
            Get
                Return ResourceManager.GetString("strPostalCode", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strProblemCalculatingBearing() As String
            Get
                Return ResourceManager.GetString("strProblemCalculatingBearing", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strProblemCalculatingDistance() As String
            Get
                Return ResourceManager.GetString("strProblemCalculatingDistance", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strProblemCalculatingIntersection() As String
            Get
                Return ResourceManager.GetString("strProblemCalculatingIntersection", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strProblemCalculatingLatLon() As String
            Get
                Return ResourceManager.GetString("strProblemCalculatingLatLon", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strProblemCalculatingNE() As String
            Get
                Return ResourceManager.GetString("strProblemCalculatingNE", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strProblemCalculatingZone() As String
            Get
                Return ResourceManager.GetString("strProblemCalculatingZone", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strProblemConvertingNumberSystem() As String
            Get
                Return ResourceManager.GetString("strProblemConvertingNumberSystem", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strProblemConvertingToDeg() As String
            Get
                Return ResourceManager.GetString("strProblemConvertingToDeg", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strProblemDatabase() As String
            Get
                Return ResourceManager.GetString("strProblemDatabase", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strProblemGrabbedImages() As String
            Get
                Return ResourceManager.GetString("strProblemGrabbedImages", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strProblemHTMLogTemplate() As String
            Get
                Return ResourceManager.GetString("strProblemHTMLogTemplate", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strProblemHTMTemplate() As String
            Get
                Return ResourceManager.GetString("strProblemHTMTemplate", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strQuantity() As String
            Get
                Return ResourceManager.GetString("strQuantity", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strRequiresRestart() As String
            Get
                Return ResourceManager.GetString("strRequiresRestart", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strResult() As String
            Get
                Return ResourceManager.GetString("strResult", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strSave() As String
            Get
                Return ResourceManager.GetString("strSave", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strSave2() As String
            Get
                Return ResourceManager.GetString("strSave2", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strSelectStartPage() As String
            Get
                Return ResourceManager.GetString("strSelectStartPage", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strSize() As String
            Get
                Return ResourceManager.GetString("strSize", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strSO() As String
            Get
                Return ResourceManager.GetString("strSO", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strSolver() As String
            Get
                Return ResourceManager.GetString("strSolver", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strSpoilerFor() As String
            Get
                Return ResourceManager.GetString("strSpoilerFor", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strStart() As String
            Get
                Return ResourceManager.GetString("strStart", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strState() As String
            Get
                Return ResourceManager.GetString("strState", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strStep() As String
            Get
                Return ResourceManager.GetString("strStep", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strSum() As String
            Get
                Return ResourceManager.GetString("strSum", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strTempDisabled() As String
            Get
                Return ResourceManager.GetString("strTempDisabled", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strTheRomanNumber() As String
            Get
                Return ResourceManager.GetString("strTheRomanNumber", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strTooMany() As String
            Get
                Return ResourceManager.GetString("strTooMany", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strTotal() As String
            Get
                Return ResourceManager.GetString("strTotal", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strTR() As String
            Get
                Return ResourceManager.GetString("strTR", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strTransform() As String
            Get
                Return ResourceManager.GetString("strTransform", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strTravelbugs() As String
            Get
                Return ResourceManager.GetString("strTravelbugs", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strUseWaypoint() As String
            Get
                Return ResourceManager.GetString("strUseWaypoint", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strUTMEastingInvalid() As String
            Get
                Return ResourceManager.GetString("strUTMEastingInvalid", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strUTMZoneInvalid() As String
            Get
                Return ResourceManager.GetString("strUTMZoneInvalid", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strValueForA() As String
            Get
                Return ResourceManager.GetString("strValueForA", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strValueForZ() As String
            Get
                Return ResourceManager.GetString("strValueForZ", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strVariableTwice() As String
            Get
                Return ResourceManager.GetString("strVariableTwice", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strViewLogs() As String
            Get
                Return ResourceManager.GetString("strViewLogs", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strWithoutSpaces() As String
            Get
                Return ResourceManager.GetString("strWithoutSpaces", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strYouHaveAlreadyFoundThisCache() As String
            Get
                Return ResourceManager.GetString("strYouHaveAlreadyFoundThisCache", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strCreateFieldNote() As String
            Get
                Return ResourceManager.GetString("strCreateFieldNote", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strWantCreateFieldNote() As String
            Get
                Return ResourceManager.GetString("strWantCreateFieldNote", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strWantCreateUserNote() As String
            Get
                Return ResourceManager.GetString("strWantCreateUserNote", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strWantEditCorrectedCoordinates() As String
            Get
                Return ResourceManager.GetString("strWantEditCorrectedCoordinates", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strQuestion() As String
            Get
                Return ResourceManager.GetString("strQuestion", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strNoOfLogs() As String
            Get
                Return ResourceManager.GetString("strNoOfLogs", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strFounds() As String
            Get
                Return ResourceManager.GetString("strFounds", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strDNFs() As String
            Get
                Return ResourceManager.GetString("strDNFs", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strFieldNotesStatistics() As String
            Get
                Return ResourceManager.GetString("strFieldNotesStatistics", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strAverageTimeBetweenFounds() As String
            Get
                Return ResourceManager.GetString("strAverageTimeBetweenFounds", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strFirstFound() As String
            Get
                Return ResourceManager.GetString("strFirstFound", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strLastFound() As String
            Get
                Return ResourceManager.GetString("strLastFound", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strMinutes() As String
            Get
                Return ResourceManager.GetString("strMinutes", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strCorrectedCoordinates() As String
            Get
                Return ResourceManager.GetString("strCorrectedCoordinates", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErrorWritingDatabase() As String
            Get
                Return ResourceManager.GetString("strErrorWritingDatabase", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property att1() As String
            Get
                Return ResourceManager.GetString("att1", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property att1x() As String
            Get
                Return ResourceManager.GetString("att1x", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property att2() As String
            Get
                Return ResourceManager.GetString("att2", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property att3() As String
            Get
                Return ResourceManager.GetString("att3", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property att3x() As String
            Get
                Return ResourceManager.GetString("att3x", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property att4() As String
            Get
                Return ResourceManager.GetString("att4", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property att5() As String
            Get
                Return ResourceManager.GetString("att5", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property att6() As String
            Get
                Return ResourceManager.GetString("att6", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property att6x() As String
            Get
                Return ResourceManager.GetString("att6x", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property att7() As String
            Get
                Return ResourceManager.GetString("att7", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property att7x() As String
            Get
                Return ResourceManager.GetString("att7x", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property att8() As String
            Get
                Return ResourceManager.GetString("att8", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property att8x() As String
            Get
                Return ResourceManager.GetString("att8x", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property att9() As String
            Get
                Return ResourceManager.GetString("att9", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property att9x() As String
            Get
                Return ResourceManager.GetString("att9x", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property att10() As String
            Get
                Return ResourceManager.GetString("att10", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property att10x() As String
            Get
                Return ResourceManager.GetString("att10x", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property att11() As String
            Get
                Return ResourceManager.GetString("att11", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property att12() As String
            Get
                Return ResourceManager.GetString("att12", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property att13() As String
            Get
                Return ResourceManager.GetString("att13", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property att13x() As String
            Get
                Return ResourceManager.GetString("att13x", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property att14() As String
            Get
                Return ResourceManager.GetString("att14", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property att14x() As String
            Get
                Return ResourceManager.GetString("att14x", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property att15() As String
            Get
                Return ResourceManager.GetString("att15", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property att15x() As String
            Get
                Return ResourceManager.GetString("att15x", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property att17() As String
            Get
                Return ResourceManager.GetString("att17", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property att17x() As String
            Get
                Return ResourceManager.GetString("att17x", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property att18() As String
            Get
                Return ResourceManager.GetString("att18", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property att19() As String
            Get
                Return ResourceManager.GetString("att19", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property att20() As String
            Get
                Return ResourceManager.GetString("att20", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property att21() As String
            Get
                Return ResourceManager.GetString("att21", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property att22() As String
            Get
                Return ResourceManager.GetString("att22", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property att23() As String
            Get
                Return ResourceManager.GetString("att23", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property att24() As String
            Get
                Return ResourceManager.GetString("att24", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property att24x() As String
            Get
                Return ResourceManager.GetString("att24x", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property att25() As String
            Get
                Return ResourceManager.GetString("att25", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property att25x() As String
            Get
                Return ResourceManager.GetString("att25x", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property att26() As String
            Get
                Return ResourceManager.GetString("att26", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property att27() As String
            Get
                Return ResourceManager.GetString("att27", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property att27x() As String
            Get
                Return ResourceManager.GetString("att27x", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property att28() As String
            Get
                Return ResourceManager.GetString("att28", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property att28x() As String
            Get
                Return ResourceManager.GetString("att28x", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property att29() As String
            Get
                Return ResourceManager.GetString("att29", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property att29x() As String
            Get
                Return ResourceManager.GetString("att29x", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property att30() As String
            Get
                Return ResourceManager.GetString("att30", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property att30x() As String
            Get
                Return ResourceManager.GetString("att30x", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property att31() As String
            Get
                Return ResourceManager.GetString("att31", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property att31x() As String
            Get
                Return ResourceManager.GetString("att31x", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property att32() As String
            Get
                Return ResourceManager.GetString("att32", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property att32x() As String
            Get
                Return ResourceManager.GetString("att32x", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property att33() As String
            Get
                Return ResourceManager.GetString("att33", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property att33x() As String
            Get
                Return ResourceManager.GetString("att33x", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property att34() As String
            Get
                Return ResourceManager.GetString("att34", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property att34x() As String
            Get
                Return ResourceManager.GetString("att34x", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property att60() As String
            Get
                Return ResourceManager.GetString("att60", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property att35() As String
            Get
                Return ResourceManager.GetString("att35", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property att35x() As String
            Get
                Return ResourceManager.GetString("att35x", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property att36() As String
            Get
                Return ResourceManager.GetString("att36", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property att36x() As String
            Get
                Return ResourceManager.GetString("att36x", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property att37() As String
            Get
                Return ResourceManager.GetString("att37", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property att37x() As String
            Get
                Return ResourceManager.GetString("att37x", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property att38() As String
            Get
                Return ResourceManager.GetString("att38", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property att38x() As String
            Get
                Return ResourceManager.GetString("att38x", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property att39() As String
            Get
                Return ResourceManager.GetString("att39", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property att40() As String
            Get
                Return ResourceManager.GetString("att40", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property att40x() As String
            Get
                Return ResourceManager.GetString("att40x", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property att41() As String
            Get
                Return ResourceManager.GetString("att41", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property att41x() As String
            Get
                Return ResourceManager.GetString("att41x", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property att42() As String
            Get
                Return ResourceManager.GetString("att42", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property att43() As String
            Get
                Return ResourceManager.GetString("att43", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property att44() As String
            Get
                Return ResourceManager.GetString("att44", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strCachesInDatabase() As String
            Get
                Return ResourceManager.GetString("strCachesInDatabase", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strCachesFiltered() As String
            Get
                Return ResourceManager.GetString("strCachesFiltered", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strPleaseReOpenTheDatabase() As String
            Get
                Return ResourceManager.GetString("strPleaseReOpenTheDatabase", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strInformation() As String
            Get
                Return ResourceManager.GetString("strInformation", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strRequiredFields() As String
            Get
                Return ResourceManager.GetString("strRequiredFields", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strEnterNextNumber() As String
            Get
                Return ResourceManager.GetString("strEnterNextNumber", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strWarning() As String
            Get
                Return ResourceManager.GetString("strWarning", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strEditWarning() As String
            Get
                Return ResourceManager.GetString("strEditWarning", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
