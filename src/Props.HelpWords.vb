' Builds the word lists offered for property values and groups them into named categories.
' CreateHelpWords copies the keys of many lookup collections into string arrays and fills a few
' fixed lists by hand: yes/no, mouse buttons, screen resolutions and a general list. It then
' places all these arrays into HWCategrs2 in a fixed order and flattens them into AllHW, with a
' matching upper-case copy in AllHWUp. CreateHWCategrs pairs translated category names with
' HWCategrs2 by position, so it must run after HWCategrs2 is built. In development mode, when the
' program is not running, a menu is also built through MainForm.
Partial Module Props 'Свойства программы
   Public Sub CreateHelpWords()
      ' SetReadOnlys is called before any key list is copied.
      SetReadOnlys()
      ' Each ReDim to Count - 1 makes an array of exactly Count slots, and CopyTo then fills it
      ' from index 0 in the collection's key order. For an empty collection the bound is -1, which
      ' gives a zero-length array rather than an error.
      ReDim HWAnchors(Anchors.Count - 1)
      Anchors.Keys.CopyTo(HWAnchors, 0)
      ReDim HWbkImStyles(bkImStyles.Count - 1)
      bkImStyles.Keys.CopyTo(HWbkImStyles, 0)
      ReDim HWCursori(Cursori.Count - 1)
      Cursori.Keys.CopyTo(HWCursori, 0)
      ReDim HWDocks(Docks.Count - 1)
      Docks.Keys.CopyTo(HWDocks, 0)
      ReDim HWFlatStyles(FlatStyles.Count - 1)
      FlatStyles.Keys.CopyTo(HWFlatStyles, 0)
      ReDim HWKeys(Keyz.Count - 1)
      Keyz.Keys.CopyTo(HWKeys, 0)
      ReDim HWFonts(Fonts.Count - 1)
      Fonts.Keys.CopyTo(HWFonts, 0)
      ReDim HWAligns(Aligns.Count - 1)
      Aligns.Keys.CopyTo(HWAligns, 0)
      ReDim HWTextImages(TextImages.Count - 1)
      TextImages.Keys.CopyTo(HWTextImages, 0)
      ReDim HWBorderStyles(BorderStyles.Count - 1)
      BorderStyles.Keys.CopyTo(HWBorderStyles, 0)
      ReDim HWFixedPanels(FixedPanels.Count - 1)
      FixedPanels.Keys.CopyTo(HWFixedPanels, 0)
      ReDim HWOrientations(Orientations.Count - 1)
      Orientations.Keys.CopyTo(HWOrientations, 0)
      ReDim HWPapki(Papks.Count - 1)
      Papks.Keys.CopyTo(HWPapki, 0)
      ReDim HWDeskStyle(DeskStyle.Count - 1)
      DeskStyle.Keys.CopyTo(HWDeskStyle, 0)
      ReDim HWScrollBarz(ScrollBarz.Count - 1)
      ScrollBarz.Keys.CopyTo(HWScrollBarz, 0)
      ' From here on the sources are read through GetKeyList, so the copied names come out in the
      ' sorted order kept by those lists. Each lookup is called twice, once to size the array and
      ' once to copy it.
      ReDim HWCols(Colors.GetKeyList.Count - 1)
      Colors.GetKeyList.CopyTo(HWCols, 0)

      ReDim HWTypeRegistry(TypeRegistry.GetKeyList.Count - 1)
      TypeRegistry.GetKeyList.CopyTo(HWTypeRegistry, 0)
      ReDim HWTextPositions(TextPositions.GetKeyList.Count - 1)
      TextPositions.GetKeyList.CopyTo(HWTextPositions, 0)
      ReDim HWDisplayStyles(DisplayStyles.GetKeyList.Count - 1)
      DisplayStyles.GetKeyList.CopyTo(HWDisplayStyles, 0)
      ReDim HWTextDirections(TextDirections.GetKeyList.Count - 1)
      TextDirections.GetKeyList.CopyTo(HWTextDirections, 0)
      ReDim HWReadyStates(ReadyStates.GetKeyList.Count - 1)
      ReadyStates.GetKeyList.CopyTo(HWReadyStates, 0)
      ReDim HWDocumentEncodings(DocumentEncodings.GetKeyList.Count - 1)
      DocumentEncodings.GetKeyList.CopyTo(HWDocumentEncodings, 0)
      ReDim HWRefreshs(Refreshs.GetKeyList.Count - 1)
      Refreshs.GetKeyList.CopyTo(HWRefreshs, 0)
      ReDim HWFormBorderStyles(FormBorderStyles.GetKeyList.Count - 1)
      FormBorderStyles.GetKeyList.CopyTo(HWFormBorderStyles, 0)
      ReDim HWStartPositions(StartPositions.GetKeyList.Count - 1)
      StartPositions.GetKeyList.CopyTo(HWStartPositions, 0)
      ReDim HWWindowStates(WindowStates.GetKeyList.Count - 1)
      WindowStates.GetKeyList.CopyTo(HWWindowStates, 0)
      ReDim HWAlignments(Alignments.GetKeyList.Count - 1)
      Alignments.GetKeyList.CopyTo(HWAlignments, 0)
      ReDim HWCellBorderStyles(CellBorderStyles.GetKeyList.Count - 1)
      CellBorderStyles.GetKeyList.CopyTo(HWCellBorderStyles, 0)
      ReDim HWSelectionModes(SelectionModes.GetKeyList.Count - 1)
      SelectionModes.GetKeyList.CopyTo(HWSelectionModes, 0)
      ReDim HWEditModes(EditModes.GetKeyList.Count - 1)
      EditModes.GetKeyList.CopyTo(HWEditModes, 0)
      ReDim HWFilters(Filters.GetKeyList.Count - 1)
      Filters.GetKeyList.CopyTo(HWFilters, 0)
      ReDim HWLinkBehaviors(LinkBehaviors.GetKeyList.Count - 1)
      LinkBehaviors.GetKeyList.CopyTo(HWLinkBehaviors, 0)
      ReDim HWMsgStyleButtons(MsgStyleButtons.GetKeyList.Count - 1)
      MsgStyleButtons.GetKeyList.CopyTo(HWMsgStyleButtons, 0)
      ReDim HWMsgStyleTypes(MsgStyleTypes.GetKeyList.Count - 1)
      MsgStyleTypes.GetKeyList.CopyTo(HWMsgStyleTypes, 0)
      ReDim HWBdTypes(BdTypes.GetKeyList.Count - 1)
      BdTypes.GetKeyList.CopyTo(HWBdTypes, 0)
      ReDim HWDateFormats(DateFormats.GetKeyList.Count - 1)
      DateFormats.GetKeyList.CopyTo(HWDateFormats, 0)
      ReDim HWTickStyles(TickStyles.GetKeyList.Count - 1)
      TickStyles.GetKeyList.CopyTo(HWTickStyles, 0)
      ReDim HWFileEncodings(FileEncodings.GetKeyList.Count - 1)
      FileEncodings.GetKeyList.CopyTo(HWFileEncodings, 0)
      ReDim HWSizeModes(SizeModes.GetKeyList.Count - 1)
      SizeModes.GetKeyList.CopyTo(HWSizeModes, 0)
      ReDim HWInputTypes(InputTypes.GetKeyList.Count - 1)
      InputTypes.GetKeyList.CopyTo(HWInputTypes, 0)
      ReDim HWClientServStates(ClientServStates.GetKeyList.Count - 1)
      ClientServStates.GetKeyList.CopyTo(HWClientServStates, 0)
      ReDim HWClientServerTypes(ClientServerTypes.GetKeyList.Count - 1)
      ClientServerTypes.GetKeyList.CopyTo(HWClientServerTypes, 0)
      ReDim HWContentTypes(ContentTypes.GetKeyList.Count - 1)
      ContentTypes.GetKeyList.CopyTo(HWContentTypes, 0)
      ReDim HWHttpMethods(HttpMethods.GetKeyList.Count - 1)
      HttpMethods.GetKeyList.CopyTo(HWHttpMethods, 0)
      ReDim HWStylesProgress(StylesProgress.GetKeyList.Count - 1)
      StylesProgress.GetKeyList.CopyTo(HWStylesProgress, 0)


      ' ce walks the categories further down, and place is the last index written in whichever
      ' list is being grown.
      Dim ce As Integer
      Dim place As Integer = 0

      ' Each ReDim Preserve grows the array to place + 1 slots and keeps what is already there, so
      ' after this block HWDaNet holds 2 translated entries at indexes 0 and 1.
      ReDim Preserve HWDaNet(place)
      HWDaNet(place) = trans("Да")
      place += 1
      ReDim Preserve HWDaNet(place)
      HWDaNet(place) = trans("Нет")

      ' place is reset to 0 for each hand-built list; this one ends with 5 mouse-button names at
      ' indexes 0 to 4.
      place = 0
      ReDim Preserve HWKnopkiMishi(place)
      HWKnopkiMishi(place) = trans("Левая")
      place += 1
      ReDim Preserve HWKnopkiMishi(place)
      HWKnopkiMishi(place) = trans("Правая")
      place += 1
      ReDim Preserve HWKnopkiMishi(place)
      HWKnopkiMishi(place) = trans("Колесико")
      place += 1
      ReDim Preserve HWKnopkiMishi(place)
      HWKnopkiMishi(place) = trans("ДопКнопка1")
      place += 1
      ReDim Preserve HWKnopkiMishi(place)
      HWKnopkiMishi(place) = trans("ДопКнопка2")

      ' Resolutions are stored as literal text and do not go through trans; 13 entries end at
      ' index 12.
      place = 0
      ReDim Preserve HWDeskResolution(place)
      HWDeskResolution(place) = "640x480"
      place += 1
      ReDim Preserve HWDeskResolution(place)
      HWDeskResolution(place) = "800x600"
      place += 1
      ReDim Preserve HWDeskResolution(place)
      HWDeskResolution(place) = "1024x768"
      place += 1
      ReDim Preserve HWDeskResolution(place)
      HWDeskResolution(place) = "1152x864"
      place += 1
      ReDim Preserve HWDeskResolution(place)
      HWDeskResolution(place) = "1280x768"
      place += 1
      ReDim Preserve HWDeskResolution(place)
      HWDeskResolution(place) = "1280x800"
      place += 1
      ReDim Preserve HWDeskResolution(place)
      HWDeskResolution(place) = "1280x960"
      place += 1
      ReDim Preserve HWDeskResolution(place)
      HWDeskResolution(place) = "1280x1024"
      place += 1
      ReDim Preserve HWDeskResolution(place)
      HWDeskResolution(place) = "1400x1050"
      place += 1
      ReDim Preserve HWDeskResolution(place)
      HWDeskResolution(place) = "1440x900"
      place += 1
      ReDim Preserve HWDeskResolution(place)
      HWDeskResolution(place) = "1600x900"
      place += 1
      ReDim Preserve HWDeskResolution(place)
      HWDeskResolution(place) = "1600x1200"
      place += 1
      ReDim Preserve HWDeskResolution(place)
      HWDeskResolution(place) = "1920x1080"

      ' The general list holds 5 entries: none, yes, no, all and a newline name. HWDaNet is
      ' separate and is not put into HWCategrs2.
      place = 0
      ReDim Preserve HWOthers(place)
      HWOthers(place) = trans("Никакой")
      place += 1
      ReDim Preserve HWOthers(place)
      HWOthers(place) = trans("Да")
      place += 1
      ReDim Preserve HWOthers(place)
      HWOthers(place) = trans("Нет")
      place += 1
      ReDim Preserve HWOthers(place)
      HWOthers(place) = trans("Все")
      place += 1
      ReDim Preserve HWOthers(place)
      HWOthers(place) = trans("Символ новой строки")

      ' place now becomes the write index into AllHW. The array that follows has 48 entries, and
      ' its order must match the 48 names in CreateHWCategrs, because the two are paired only by
      ' index. For example, HWDeskResolution at index 17 goes with "Разрешение экрана".
      place = 0
      'HWCategrs2
      HWCategrs2 = {HWOthers, HWCols, HWPapki, HWKnopkiMishi, HWKeys, _
                HWAnchors, HWbkImStyles, HWCursori, HWDocks, HWFlatStyles, _
                HWFonts, HWAligns, HWTextImages, HWFixedPanels, HWBorderStyles, _
                HWOrientations, HWDeskStyle, HWDeskResolution, HWTypeRegistry, HWTextPositions, _
                HWScrollBarz, HWDisplayStyles, HWTextDirections, HWReadyStates, HWDocumentEncodings, HWRefreshs, _
                HWFormBorderStyles, HWStartPositions, HWWindowStates, HWAlignments, HWCellBorderStyles, _
                HWEditModes, HWSelectionModes, HWFilters, HWLinkBehaviors, HWMsgStyleButtons, _
                HWMsgStyleTypes, HWBdTypes, HWDateFormats, HWTickStyles, HWFileEncodings, HWSizeModes, _
                HWInputTypes, HWClientServStates, HWClientServerTypes, HWContentTypes, HWHttpMethods, _
                HWStylesProgress}
      Dim xi As Integer
      ' Flattens every category in order, with duplicates kept. HWOthers fills AllHW(0) to
      ' AllHW(4), so the first color name lands at index 5. Because HWOthers always has 5 entries,
      ' AllHW is never left unassigned.
      For ce = 0 To HWCategrs2.Length - 1
         For xi = 0 To HWCategrs2(ce).Length - 1
            ReDim Preserve AllHW(place)
            AllHW(place) = HWCategrs2(ce)(xi)
            place += 1
         Next
      Next
      ' AllHWUp runs parallel to AllHW: the same index gives the same word, upper-cased by UCase.
      ReDim AllHWUp(AllHW.Length - 1)
      For xi = 0 To AllHW.Length - 1
         AllHWUp(xi) = UCase(AllHW(xi))
      Next

      ' This call has to come after HWCategrs2 is assigned, because CreateHWCategrs reads it by
      ' position.
      CreateHWCategrs()

      ' The menu is built only when isDevelop is true and isRUN() is false. With And rather than
      ' AndAlso, isRUN() is evaluated even when isDevelop is false.
      If isDevelop And Not (isRUN()) Then
         CreateHWMenu()
      End If

   End Sub

   ''' <summary>
   ''' Rebuilds the translated category names and the name-to-words mapping. It indexes HWCategrs2
   ''' with the same range as HWCategrs, so it depends on CreateHelpWords having already assigned
   ''' the 48-entry HWCategrs2.
   ''' </summary>
   Public Sub CreateHWCategrs()
      Dim ce As Integer
      HWCategrs = {trans("Прочие"), trans("Цвета"), trans("Папки"), trans("Кнопки мыши"), trans("Клавиши"), trans("Привязки"), _
            trans("Стиль фона"), trans("Курсоры"), trans("Растяжки"), trans("Стиль кнопки"), trans("Шрифт"), trans("Положения"), trans("Текст и рисунок"), _
            trans("Фиксированная панель"), trans("Стиль рамки"), trans("Ориентация"), trans("Стиль рабочего стола"), trans("Разрешение экрана"), _
            trans("Тип ключа реестра"), trans("Расположение текста"), trans("Полосы прокрутки"), trans("Стиль отображения"), trans("Направление текста"), _
            trans("Статус готовности"), trans("Кодировка"), trans("Обновить страницу"), trans("Стиль окна"), trans("Стартовая позиция"), _
            trans("Статус окна"), trans("Положение закладок"), trans("Стиль рамки ячейки"), trans("Режим редактирования"), trans("Режим выделения"), _
            trans("Фильтры"), trans("Стиль подчеркивания"), trans("Кнопки сообщения"), trans("Тип сообщения"), trans("Тип базы данных"), trans("Формат даты календаря"), _
            trans("Стиль бегунка"), trans("Кодировка текста"), trans("Стиль рисунка"), trans("Тип ввода"), trans("Статус клиент сервера"), trans("Тип клиент сервера"), _
            trans("Тип содержимого"), trans("Метод запроса"), trans("Стиль загрузки")}
      ' HWCategrsSort is cleared first so that each call starts from an empty collection. When
      ' isHelp is set, it is left empty.
      HWCategrsSort.Clear()
      If Not isHelp Then
         For ce = 0 To HWCategrs.Length - 1
            ' Key and value come from the same index, so a shift in either list would attach words
            ' to the wrong category name.
            HWCategrsSort.Add(HWCategrs(ce), HWCategrs2(ce))
         Next
      End If

   End Sub
   ''' <summary>
   ''' Passes the work straight to MainForm; CreateHelpWords reaches it only in development mode
   ''' when isRUN() is false.
   ''' </summary>
   Public Sub CreateHWMenu()
      MainForm.CreateHWMenu()
   End Sub
End Module
