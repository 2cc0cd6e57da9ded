' Builds the permission tree the connector publishes: GetRightsDefinition fills the c_rights
' object with nested groups of rights and returns it. Each right is registered with a key, a
' display label and a default value string. Rights with several levels then list their allowed
' values, and a few are flagged with AllowRequest. Nesting follows the With blocks, so a right or
' group lands inside whichever group the innermost enclosing With names. Fixed rights are mixed
' with rights generated for each item of catalog collections such as client, order, document,
' contract and cash-operation types, and those keys are built from each item's ID.
Imports soldaro.exceed
Imports soldaro.pos
Imports soldaro.store
Imports soldaro.services

Partial Public Class connector
    Inherits classEmptyJournal


    ''' <summary>
    ''' Populates c_rights in place and returns that same instance; nothing here clears it first.
    ''' The generated sections read the current contents of their collections each time this runs.
    ''' If one of those collections were Nothing, its For Each would throw.
    ''' </summary>
    Public Overrides Function GetRightsDefinition() As RightsDefinitions
        ' Every leading dot below refers to the innermost open With, so the indentation carries
        ' meaning. Moving a line across an End With moves that right to a different parent group.
        With c_rights
            ' AddGroup takes a key and a display label and returns a group object, which the
            ' nested With then targets for the AddRight calls.
            With .AddGroup("express_main", "Экспресс-сервис")
                ' AddRight takes key, label and default value, all as strings. Plain on/off rights
                ' in this function use the text "False" or "True" rather than Boolean values.
                .AddRight("expr_unpay", "Разрешить снимать с проведения выплаты", "False")
                .AddRight("expr_priceedit", "Управление партнерами экспресс-сервиса", "False")
                .AddRight("expr_pays", "Разрешить делать выплаты партнерам", "False")
                .AddRight("expr_onlymy", "Общий журнал выплат", "False")
                .AddRight("expr_journal", "Журнал экспресс-сервиса", "False")
            End With

            With .AddGroup("wrk_shed_worktimes", "Рабочее время (график работы)")
                .AddRight("wrk_shed_worktimes", "Управление рабочим временем", "False")
                .AddRight("calend_edit", "Управление производственным календарем", "False")
                .AddRight("wrk_shed_manual", "Ручная корректировка", "False")
            End With

            With .AddGroup("shop_primary", "Основные параметры")
                .AddRight("sh_orgsdic", "Редактирование списка организаций, отделов, рабочих мест", "False")
                .AddRight("branding_edit", "Управление брендами", "False")
                .AddRight("kkms_edit", "Управление фискальными регистраторами", "False")
                .AddRight("main_switchdevision", "Смена отдела", "False")
                .AddRight("main_goodstominus", "Отгрузки в минус", "False")
                .AddRight("main_settings", "Настройка основных параметров", "False")
                .AddRight("konkurses_access", "Настройка параметров конкурсов", "False")
            End With

            With .AddGroup("clients_car", "Автомобили")
                .AddRight("car_journal", "Журнал автомобилей клиентов", "False")
                .AddRight("car_dic", "Справочник моделей автомобилей", "False")
                .AddRight("car_change", "Правка использованных автомобилей", "False")
            End With

            ' Client rights combine plain switches, the nested reconciliation-act group, rights
            ' with several levels for payment schedules and limits, and two subgroups generated
            ' per client type.
            With .AddGroup("clients_main", "Клиенты")
                .AddRight("client_delete", "Удаление клиентов", "False")

                ' Nested AddGroup on the clients group, so reconciliation-act rights sit one level
                ' below the client rights. The matching End With returns the dot to clients_main,
                ' from bonus_view onward.
                With .AddGroup("client_compare", "Акты сверки")
                    .AddRight("compact_unassigned", "Общие договора", "False")
                    ' AddRight returns the right object, so a With on it lets AddValue attach the
                    ' allowed choices. The default "dev" is one of them, and every right with
                    ' several values in this function follows that pattern.
                    With .AddRight("compact_assigned", "Область договоров", "dev")
                        .AddValue("dev", "Назначенные отделу")
                        .AddValue("shop", "Назначенные подразделению")
                        .AddValue("all", "Любые договора")

                    End With
                    .AddRight("compare_newact", "Формирование актов выполненных работ", "False")
                    .AddRight("compare_journal", "Журнал актов", "False")
                    .AddRight("compare_states", "Состояние актов сверок", "False")
                    .AddRight("compare_signmark", "Пометка актов как подписанный", "False")
                    .AddRight("compare_override", "Установка даты последней сверки", "False")
                    .AddRight("compare_delete", "Удаление черновиков актов сверки", "False")
                    .AddRight("compare_ret", "Возврат принятых актов сверки", "False")
                End With
                ' These rights sit directly in clients_main again, after the reconciliation-act
                ' group has closed.
                .AddRight("bonus_view", "Просмотр бонусных счетов", "False")
                .AddRight("bonus_manage", "Управление бонусными счетами", "False")
                .AddRight("client_mobiledirect", "Регистрация телефона без SMS подтверждения", "False")
                ' Registers the right and sets AllowRequest on the returned object in one
                ' statement. The same form appears on so_allowuncomplete, reclam_return,
                ' wh_check_uncomplete and cont_openclosed.
                .AddRight("money_limitignore", "Игноировать ограничения и лимиты по долгам", "False").AllowRequest = True
                .AddRight("client_dicounts", "Настройка скидок по категориям товаров", "False")
                ' Reuses the strings False and True as two of its three values and adds Extend as
                ' a third level, so a stored False or True still matches a listed choice.
                With .AddRight("client_graphedit", "Настройка графика платежей", "False")
                    .AddValue("False", "Нет")
                    .AddValue("True", "Только простая отсрочка")
                    .AddValue("Extend", "Любой график")
                End With
                .AddRight("client_edit", "Редактирование информации о клиенте", "False")
                .AddRight("client_noseconf", "Регистрация клиента без отчества", "False")
                .AddRight("client_jornal", "Доступ к журналу клиентов", "False")

                ' Value keys mix words and a number in text form: "4" is a key like "no" and
                ' "any"; nothing here converts it to a count of weeks.
                With .AddRight("client_graphmaxdays", "Максимальная отсрочка", "no")
                    .AddValue("no", "Нет")
                    .AddValue("4", "4 недели")
                    .AddValue("any", "любая")
                End With


                ' Three levels, from none through increase-only to any change, with "no" as the
                ' default.
                With .AddRight("client_graphchange", "Изменение графика оплаты", "no")
                    .AddValue("no", "Нет")
                    .AddValue("up", "Только увеличение")
                    .AddValue("yes", "Любое")

                End With


                ' Same False/True/Extend scheme as client_graphedit. The 50000 figure appears only
                ' in the label text, and this function enforces no amount.
                With .AddRight("money_limitedit", "Установка лимита по отгрузкам", "False")
                    .AddValue("False", "Запрещено")
                    .AddValue("True", "до 50000")
                    .AddValue("Extend", "Неограниченно")
                End With


                ' Holds the free-address switch plus one creation right per client type.
                With .AddGroup("shop_client_create", "Создание контрагентов")
                    .AddRight("shop_client_freeaddress", "Разрешить ручной ввод адреса вместо КЛАДР", "False")


                    ' One create right per client type, keyed from the ID: a type with ID 3 gives
                    ' client_3_create. Renaming a type changes only the label, while a type with a
                    ' new ID gets a new key.
                    For Each ct As ClientType In ClientTypes
                        .AddRight("client_" & CStr(ct.ID) & "_create", ct.Name, "False")
                    Next


                End With

                With .AddGroup("shop_client_view", "Видимость контрагентов")


                    ' Mirrors the creation loop over the same ClientTypes, giving client_3_select
                    ' for ID 3. Each client type therefore gets one create right and one select
                    ' right, each in its own group.
                    For Each ct As ClientType In ClientTypes
                        .AddRight("client_" & CStr(ct.ID) & "_select", ct.Name, "False")
                    Next


                End With

            End With


            'Торговая точка
            With .AddGroup("shop_salejournal", "Журнал продаж")
                .AddRight("shop_sjournalaccess", "Доступ к журналу продаж", "False")
                ' Journal scope runs self, devision, shop, all, with self as the default. The
                ' value keys keep the spelling devision.
                With .AddRight("shop_journalview", "Содержимое журнала продаж", "self")
                    .AddValue("self", "Только свои")
                    .AddValue("devision", "Только отдел")
                    .AddValue("shop", "Магазин")
                    .AddValue("all", "Все")
                End With
                .AddRight("cont_change_man", "Смена ответственного сотрудника договора", "False")
                'OBSOLETE
                With .AddRight("shop_journalviewex", "Доступ к журналу продаж (по привязке договоров)", "no")
                    .AddValue("no", "Нет")
                    .AddValue("devision", "Ответственность к моему отделу")
                    .AddValue("shop", "Ответственность к моему магазину")

                End With

                .AddRight("shop_sjournalsumm", "Показать суммы", "False")

                ' Order group operations get one switch per context-menu item, in the order
                ' ContextItemsOrders yields them.
                With .AddGroup("order_contextmenu", "Групповые операции")
                    ' Key is ordcont_ plus the item ID. The & operator turns a non-string ID into
                    ' text, so ID 7 gives ordcont_7.
                    For Each cnti As classOrderContextMenuItem In ContextItemsOrders
                        .AddRight("ordcont_" & cnti.ID, cnti.Name, "False")
                    Next
                End With

            End With


            ' Sales rights, with nested groups for express service, remote sales, discounts,
            ' locking, order-type access and goods browsers.
            With .AddGroup("shop_order", "Реализация")

                With .AddGroup("qs_main", "Экспресс-сервис")
                    .AddRight("qs_level", "Полный журнал заказов", "False")
                End With

                With .AddGroup("rem_orders", "Дистанционные продажи")
                    .AddRight("remo_allowout", "Разрешить выдачу", "False")
                    .AddRight("remo_resetouted", "Разрешить сброс статуса выданных позиций", "False")
                End With

                ' The With on the returned right lets AllowRequest and both values be set
                ' together. The default is min, the three-day option.
                With .AddRight("order_reserve", "Резервирование реализации", "min")
                    .AllowRequest = True
                    .AddValue("min", "3 дня")
                    .AddValue("any", "без ограничений")
                End With

                ' Three levels for shipping on an unsigned contract: forbid, first week only,
                ' allow. The default is no.
                With .AddRight("cont_sellunsigned", "Отгрузки по не подписанному договору", "no")
                    .AddValue("no", "Запретить")
                    .AddValue("first7", "В первую неделю")
                    .AddValue("all", "Разрешить")
                End With

                ' Discount types each get their own subgroup inside ord_discounts, rather than
                ' sharing one flat list.
                With .AddGroup("ord_discounts", "Скидки")
                    ' dgrp holds the subgroup of the current discount type. Through it, the enable
                    ' right and the extra rights from CreateRights share one parent.
                    Dim dgrp As RightsDefinitions.RightGroup
                    For Each disctype As DiscountType In DiscountType.Types
                        ' Created through the outer With, so the subgroup nests under
                        ' ord_discounts. For ID 2 the key is ordisg2, labelled with the discount
                        ' type's name.
                        dgrp = .AddGroup("ordisg" & CStr(disctype.ID), disctype.Name)
                        ' Uses dgrp explicitly because the leading dot still targets
                        ' ord_discounts. For ID 2 this adds ord_disc2.
                        dgrp.AddRight("ord_disc" & CStr(disctype.ID), "Разрешить использовать", "False")
                        ' Hands the subgroup to the discount type itself, so any further rights
                        ' for that type are defined by CreateRights, not here.
                        disctype.CreateRights(dgrp)
                    Next

                End With

                ' Locking is a single switch, while unlocking has three levels: none, own locks
                ' only, any.
                With .AddGroup("ordlock", "Блокировка реализаций")
                    .AddRight("ordlock_allowlock", "Разрешить блокировку реализаций", "False")
                    With .AddRight("ordlock_allowunlock", "Разрешить разблокировку реализаций", "no")
                        .AddValue("no", "Нет")
                        .AddValue("self", "Только свои блокировки")
                        .AddValue("all", "Любые")
                    End With
                End With

                ' A fixed switch for access when opened from the contracts journal, followed by
                ' one generated right per order type.
                With .AddGroup("ord_access", "Доступ к реализациям по типу")
                    .AddRight("ord_access_fulfromcont", "Доступ к реализациям любого типа при открытии из журнала договоров", "False")
                    ' Key is ordertype_ plus the type ID, so ID 5 gives ordertype_5.
                    For Each ot As OrderType In OrderTypes
                        .AddRight("ordertype_" & CStr(ot.ID), ot.Name, "False")
                    Next
                End With


                .AddRight("cash_nocheck", "Разрешить проведение без фискализации", "False")
                .AddRight("ord_lockunlock", "Ручная установка флага отписки реализации", "False")
                .AddRight("ord_delete", "Удаление реализаций", "False")

                .AddRight("so_editdate", "Редактирование даты документа", "False")
                .AddRight("so_showextended", "Всегда показывать расширенную информацию (сервис)", "False")
                ' Uncompleting a sale is one of the rights marked with AllowRequest.
                .AddRight("so_allowuncomplete", "Разрешить снимать с проведения", "False").AllowRequest = True
                .AddRight("ord_allow_include_mark_goods", "Вложение реализаций с маркированным товаром", "False")


                With .AddGroup("ord_browse", "Подбор")
                    ' One right per goods browser, keyed good_browse_ plus its ID and labelled
                    ' with the browser's Title rather than a Name.
                    For Each gb As GoodBrowser In Browsers
                        .AddRight("good_browse_" & gb.ID, gb.Title, "False")
                    Next

                End With

                .AddRight("so_showlowprice", "Показывать закупочные цены в реализации", "False")

            End With

            'Рекламации
            With .AddGroup("reclam", "Рекламации")

                With .AddRight("reclam_journal", "Доступ к журналу рекламаций", "no")
                    .AddValue("no", "Нет")
                    .AddValue("dev", "Отдел")
                    .AddValue("shop", "Подразделение")
                    .AddValue("all", "Полный")
                End With


                .AddRight("reclam_mainpart", "Создание рекламаций", "False")
                .AddRight("reclam_vendorpart", "Формирование связи с приходами", "False")
                .AddRight("reclam_fromorder", "Создание из реализации", "False")

                .AddRight("reclam_nulling", "Аннулирование рекламаций", "False")
                .AddRight("reclam_return", "Возврат рекламаций (отмена обработки)", "False").AllowRequest = True


            End With

            With .AddGroup("goodssettings", "Товары")
                .AddRight("good_akbsettings", "Настройка скидок при сдаче АКБ", "False")
                .AddRight("good_orderparam", "Настройка параметров поставок", "False")
            End With

            ' Retail-price editing is granted per goods type, each with the same ladder of five
            ' levels.
            With .AddGroup("shop_payprice", "Правка розничной цены")


                ' Declared once and reassigned on each pass, because every right needs five
                ' AddValue calls after it is created.
                Dim rt As RightsDefinitions.RightGroup.Right
                ' Goods types are sorted by Name before their rights are added, and each element
                ' is cast to Good. An element that cannot convert makes CType throw.
                For Each gt As Good In From i In GoodTypes Order By i.Name Select CType(i, Good)
                    ' No separator is used, so ID 12 gives so_payprice12. The levels run from
                    ' forbidden, above retail, above purchase price and above zero, to any value,
                    ' with "no" as the default.
                    rt = .AddRight("so_payprice" & gt.ID, gt.Name, "no")
                    rt.AddValue("no", "Запрещено")
                    rt.AddValue("more", "Выше розничной")
                    rt.AddValue("morelow", "Выше закупочной")
                    rt.AddValue("any", "Больше 0")
                    rt.AddValue("anyminus", "Любое")
                Next


            End With


            ' Official-document rights: fixed switches first, then one access level per document
            ' type.
            With .AddGroup("shop_orderdocs", "Официальные документы")

                .AddRight("doc_cansetsigned", "Разрешить установку отметки о получении подписанной копии документа", "False")
                .AddRight("doc_cancontrol", "Разрешить прием документов в бухгалтерии", "False")
                .AddRight("doc_withoutauth", "Формирование документов без доверенности", "False")
                .AddRight("doc_editatt", "Правка атрибутов", "False")
                .AddRight("doc_delete", "Удаление документов", "False")
                .AddRight("doc_sumstotal", "Показывать суммы по выбранным документам", "False")
                .AddRight("doc_reestr", "Печать реестра документов из журнала", "False")
                .AddRight("shop_docordexclude", "Исключение реализации из пакета документов", "False")
                .AddRight("shop_orderdocs", "Доступ к журналу документов", "False")
                .AddRight("sd_access", "Доступ к журналу документов", "False")
                .AddRight("sd_pack", "Формирование сборного пакета документов", "False")
                .AddRight("sd_jrn_baseprice", "Закупочная цена в журнале документов", "False")
                .AddRight("sd_allowmanualoutput", "Разрешить помечать как выданный вручную", "False")
                .AddRight("sd_allowreturn", "Разрешить возврат документов", "False")

                Dim rt As RightsDefinitions.RightGroup.Right
                ' Document types are sorted by Name before their rights are added, as in the
                ' price-edit group.
                For Each dti As DocumentType In From i In DocumentTypes Order By i.Name Select CType(i, DocumentType)
                    ' Key is doc_acccess_ plus the ID, spelled as it stands. The label prefixes
                    ' the document name, and the three levels run from no access through view to
                    ' create.
                    rt = .AddRight("doc_acccess_" & dti.ID, "Доступ к документу " & dti.Name, "no")
                    rt.AddValue("no", "Нет доступа")
                    rt.AddValue("view", "Только просмотр")
                    rt.AddValue("create", "Полный")
                Next

            End With


            With .AddGroup("prd_catalogs", "Номенклатура и каталоги")

                .AddRight("prd_imgchange", "Управление каталогом изображений", "False")
                .AddRight("prd_imgmoder", "Модерация каталога изображений товаров", "False")
                .AddRight("prd_imgfull", "Полный доступ к каталогу", "False")
                ' prd_catalog is one of the few rights in this function whose default is "True".
                .AddRight("prd_catalog", "Доступ к каталогу товаров", "True")
            End With

            'Автосалон
            With .AddGroup("shop_auto", "Автосалон")
                ' Every car-showroom right in this group is a plain switch that defaults to
                ' "False".
                .AddRight("autosalon_access", "Доступ к автосалону", "False")
                .AddRight("auto_colors", "Управление цветами", "False")
                .AddRight("auto_price", "Доступ к прайс-листу", "False")
                .AddRight("auto_price_change", "Управление розничной ценой", "False")
                .AddRight("auto_printcatalog", "Печать из каталога автомобилей", "False")

                .AddRight("auto_actions", "Доступ к акциям и скидкам", "False")
                .AddRight("auto_catalogonlyend", "Только наличие", "False")
                .AddRight("auto_fullcatalog", "Доступ к полному каталогу автомобилей", "False")
                .AddRight("auto_catalogsumm", "Показывать суммы", "False")
                .AddRight("auto_catalogven", "Показывать поставщика", "False")
                .AddRight("auto_cataloglowprice", "Показывать закупочные цены", "False")
                .AddRight("auto_changelowprice", "Правка закупочной цены", "False")
                .AddRight("auto_catalogmarga", "Показывать маржинальную прибыль", "False")
                .AddRight("auto_catalogeditlocked", "Свободное редактирование информации", "False")
                .AddRight("auto_changecompl", "Смена комплектации автомобиля", "False")


                .AddRight("auto_dropwomoney", "Разрешить списывать автомобиль в долг", "False")


            End With

            With .AddGroup("shop_autowarehouse", "Автосалон склад")
                .AddRight("auto_invoice", "Формирование прихода", "False")
                .AddRight("good_auto_alldevs", "Доступ ко всем отделам", "False")
            End With

            ' The 50% figure appears only in the label; nothing here applies it.
            With .AddGroup("inzpgroup", "В счет заработной платы")
                .AddRight("inzp_limitbyprev", "Убрать ограничение в 50% от заработной платы", "False")
            End With

            With .AddGroup("ocenca", "Оценка")
                .AddRight("oc_marker", "Регистрация выданных отчетов", "False")
                .AddRight("oc_canremovequery", "Разрешить удалять заявки на осмотр", "False")
                .AddRight("oc_canremovereport", "Разрешить удалять отчеты", "False")
            End With

            'Торговая точка
            With .AddGroup("shop_endsmove", "Движения товаров")
                .AddRight("ends_bydevision", "Движения по отделу", "False")
                .AddRight("ends_byshops", "Движения по сети", "False")
            End With

            'Торговая точка
            With .AddGroup("shop_ends", "Складские документы")
                ' Warehouse-document rights nest several levels deep: stock balances with their
                ' journal forms and reserves, document types, and journal types.
                .AddRight("ware_venretdirect", "Прямое управление проведением возвратов поставщикам", "False")

                ' Both inner groups, wio_endsforms and shop_reserves, close before
                ' wio_documents_types opens back at the shop_ends level.
                With .AddGroup("wio_endslists", "Остатки")
                    .AddRight("ends_pricesale", "Показывать розничную цену в остатках", "False")
                    .AddRight("ends_pricelow", "Показывать закупочную цену в остатках", "False")
                    .AddRight("wio_ignorepricecheck", "Разрешить установку флага игнорирования приходной цены", "False")
                    With .AddGroup("wio_endsforms", "Формы журналов остатков")
                        ' Key is ends_goods plus the journal ID with no separator, so ID 2 gives
                        ' ends_goods2.
                        For Each wio As WareEndsJournal In WareEndsJournals
                            .AddRight("ends_goods" & CStr(wio.ID), wio.Name, "False")
                        Next
                    End With

                    With .AddGroup("shop_reserves", "Резервы товаров")
                        .AddRight("reserve_jrnmode", "Общий журнал резервов", "False")
                        .AddRight("reserve_close", "Принудительное закрытие резервов", "False")
                    End With

                End With

                With .AddGroup("wio_documents_types", "Документы")
                    ' right is a local reassigned for each document type so its three values can
                    ' be attached after creation.
                    Dim right As RightsDefinitions.RightGroup.Right
                    For Each dt As WareIODocument In WareIODocumentTypes
                        ' Key is wh_doc_ plus the ID. The levels are False for none, view for
                        ' read-only, and True for view and create, with "False" as the default.
                        right = .AddRight("wh_doc_" & CStr(dt.ID), "Доступ к " & dt.Name, "False")
                        right.AddValue("False", "Нет")
                        right.AddValue("view", "Просмотр")
                        right.AddValue("True", "Просмотр и создание")
                    Next
                End With

                With .AddGroup("wio_jouranals", "Журналы складских документов")
                    .AddRight("wio_jdel", "Удаление складских документов в журналах", "False")
                    With .AddGroup("wio_jtypes", "Доступ")
                        ' One access switch per warehouse journal, keyed ware_journal_ plus its
                        ' ID.
                        For Each wj As WareIOJournal In WareIOJournals
                            .AddRight("ware_journal_" & wj.ID, wj.Name, "False")
                        Next
                    End With
                End With

                ' Movement journal scope runs no, dev, shop, all, with "no" as the default.
                With .AddRight("wh_movingslevel", "Уровень доступа к журналу перемещений", "no")
                    .AddValue("no", "Нет")
                    .AddValue("dev", "Отдел")
                    .AddValue("shop", "Магазин")
                    .AddValue("all", "Все документы")
                End With

                .AddRight("wh_returnuncompl", "Снятие с проведения возвратов", "False")
                .AddRight("wh_peresortuncomplete", "Снятие с проведения пересортов", "False")
                .AddRight("wh_movinganyreturn", "Возврат любых перемещений", "False")
                .AddRight("wh_movings_allends", "Разрешить отправку всех остатков в перемещении", "False")
                .AddRight("wh_movings_manageends", "Управление поставками в перемещении", "False") 'разрешает уменьшение количества при приемке
                .AddRight("wh_dropmodescreate", "Создание статей для списания со склада", "False")
                ' Unlike most switches, wh_invoice_simple defaults to "True", as do
                ' wh_invoice_level and wh_invoice_delete below.
                .AddRight("wh_invoice_simple", "Упрощенное представление приходов", "True")
                .AddRight("wh_invoice_onlynodocs", "Поступления только без документов", "False")

                ' This ladder has no "no" level: the narrowest choice, dev, is also the default.
                With .AddRight("wh_correct_access", "Уровень доступа к журналу пересортов / списаний / инвентаризаций", "dev")
                    .AddValue("dev", "По отделу")
                    .AddValue("shop", "По магазину")
                    .AddValue("all", "Весь журнал")
                End With


                .AddRight("wh_invoice_level", "Только свои приходы", "True")
                .AddRight("wh_invoice_delete", "Удаление приходов", "True")

            End With

            'Торговая точка
            With .AddGroup("warecheck", "Пакеты проверок")
                ' Check-package rights mostly default to "False"; wh_check_access and
                ' wh_check_dowork default to "True".
                .AddRight("wh_check_access", "Доступ к журналу пакетов проверки", "True")
                .AddRight("wh_check_diffdev", "Разрешить проверку в других подразделениях", "False")
                .AddRight("wh_check_delete", "Удаление пакетов проверки", "False")
                .AddRight("wh_check_delete_dir", "Удаление пакетов проверки без запроса разрешения", "False")
                .AddRight("wh_check_status", "Управление статусами пакетов (задержка)", "False")
                .AddRight("wh_check_ready", "Пометка о завершении проверки", "False")
                .AddRight("wh_check_unready", "Возврат пакетов проверки на проверку", "False")
                .AddRight("wh_check_extendinfo", "Сведения о контрагентах в журнале пакетов проверки", "False")
                .AddRight("wh_check_complete", "Закрытие пакета проверки", "False")
                .AddRight("wh_check_uncomplete", "Отммена закрытия пакета проверки", "False").AllowRequest = True
                .AddRight("wh_check_dowork", "Внесение данных в пакет проверки", "True")

                ' Check-journal scope runs no, dev, shop, all, with "no" as the default.
                With .AddRight("wh_check_viewmode", "Уровень доступа к журналу проверок", "no")
                    .AddValue("no", "Нет доступа")
                    .AddValue("dev", "По отделу")
                    .AddValue("shop", "По магазину")
                    .AddValue("all", "Весь журнал")
                End With

                With .AddGroup("check_close", "Закрытие пакетов проверки")
                    ' Closers are sorted by Name. Because of the CType in the query, wcc is
                    ' inferred as WareCheckCloser. Each closer adds wh_check_close_ plus its ID.
                    For Each wcc In From i In WareCheckCloser.Closers Order By i.Name Select CType(i, WareCheckCloser)
                        .AddRight("wh_check_close_" & wcc.ID, "Закрытие через: " & wcc.Name, "False")
                    Next
                End With

                With .AddGroup("check_close", "Отчеты по результатам проверки")
                    ' Iterates the same sorted closers with the wc_check_report_ prefix, so each
                    ' closer yields one close right and one report right.
                    For Each wcc In From i In WareCheckCloser.Closers Order By i.Name Select CType(i, WareCheckCloser)
                        .AddRight("wc_check_report_" & wcc.ID, "Отчет по результатам: " & wcc.Name, "False")
                    Next
                End With

            End With

            With .AddGroup("damage", "Уцененные товары")
                .AddRight("damage_scope", "Доступ ко всем подразделениям", "False")
                .AddRight("damage_catalog", "Доступ к каталогу уцененных товаров", "False")
                .AddRight("damage_createmanual", "Ручное создание уцененного товара", "False")
                .AddRight("damage_lowprices", "Доступ к закупочным ценам", "False")
                .AddRight("damage_manio", "Ручное формирование складких движений", "False")
                .AddRight("damage_lesslow", "Разрешить уценку ниже закупочной", "False")
            End With

            With .AddGroup("finance", "Финансы")
                .AddRight("finance_group", "Доступ к финансовым документам", "False")
                .AddRight("finance_clientbank", "Клиент банк", "False")
                .AddRight("finance_manual", "Ручное добавление движений по р/с", "False")
                .AddRight("finance_del", "Удаление движений по р/с", "False")
            End With

            ' Contract rights: fixed switches, one closing right per contract type, and two rights
            ' with several levels for assignment.
            With .AddGroup("cont_main", "Договора")


                ' CStr(False) yields the text "False", the same default the other switches spell
                ' out literally.
                .AddRight("cont_anylink", "Разрешить связывать с любыми расчетными счетами", CStr(False))
                .AddRight("cont_closeoverride", "Закрытие договоров с игнорированием ограничений", "False")
                .AddRight("cont_openclosed", "Открытие закрытых договоров", "False").AllowRequest = True

                With .AddGroup("cont_closing", "Закрытие договоров")
                    ' Key is cont_close_ plus the contract type ID.
                    For Each ct As ContractType In ContractTypes
                        .AddRight("cont_close_" & ct.ID, ct.Name, "False")
                    Next
                End With

                .AddRight("cont_withoutauth", "Регистрация без доверенности", "False")
                .AddRight("cont_balancemove", "Взаимозачеты между договорами", "False")
                .AddRight("cont_changetype", "Смена типа договора", "False")
                .AddRight("cont_printreestr", "Печать реестров по договорам", "False")
                .AddRight("cont_delete", "Удаление договоров", "False")
                .AddRight("cont_editsigned", "Редактирование подписанных договоров", "False")
                .AddRight("contract_relink", "Перенос движений с одного договора на другой", "False")
                .AddRight("cont_editpio", "Редактирование движений", "False")
                .AddRight("cont_all", "Общий журнал договоров", "False")
                .AddRight("cont_credits", "Журнал кредитных договоров", "False")
                .AddRight("cont_insurancecontracts", "Журнал договоров страхования клиентов", "False")

                .AddRight("cont_rozn", "Журнал розничных договоров", "False")
                .AddRight("cont_chagedocmode", "Смена вида документа оборота", "False")
                .AddRight("cont_directio", "Прямое редактирование финансовых движений", "False")
                .AddRight("cont_includeother", "Вложение реализаций по другому договору", "False") 'OBSOLETE

                ' Reassignment levels: forbidden, take as own, any. The default is "no".
                With .AddRight("cont_assign", "Смена привязки договора к подразделениям", "no")
                    .AddValue("no", "Запрещено")
                    .AddValue("tome", "Сделать своим")
                    .AddValue("any", "Любая")
                End With

                ' Contract scope by department, point of sale or all, with dev as the default and
                ' no "none" level.
                With .AddRight("cont_defassign", "Уровень договоров", "dev")
                    .AddValue("dev", "По отделу")
                    .AddValue("wh", "Торговая точка")
                    .AddValue("any", "Все")
                End With


            End With

            With .AddGroup("shop_contractaccess", "Доступ к договорам")
                Dim cc As RightsDefinitions.RightGroup.Right
                ' ContractTypes is walked four times in this function, each time with its own
                ' prefix. A contract type with ID 4 yields cont_close_4, contract_4, contbalance_4
                ' and rko_cont_4.
                For Each ct As ContractType In ContractTypes
                    ' Three levels: False for no access, True for selection only, and Create for
                    ' creation and editing. The default is "False".
                    cc = .AddRight("contract_" & CStr(ct.ID), ct.Name, "False")
                    cc.AddValue("False", "Нет доступа")
                    cc.AddValue("True", "Только выбор ")
                    cc.AddValue("Create", "Создание и редактирование")
                Next
            End With


            With .AddGroup("shop_contractbalance", "Доступ к балансам по договорам")

                ' One balance-visibility switch per contract type, keyed contbalance_ plus the ID.
                For Each ct As ContractType In ContractTypes
                    .AddRight("contbalance_" & CStr(ct.ID), ct.Name, "False")
                Next
            End With

            With .AddGroup("acquaring", "Эквайринг")
                .AddRight("cont_equarings", "Журнал договоров эквайринга", "False")
                .AddRight("acq_records", "Журнал эквайринговых операций", "False")
                .AddRight("acq_comptotals", "Сверка итогов", "False")
                .AddRight("acq_comparebank", "Сверка с банком", "False")
                .AddRight("acq_allowany", "Разрешить возврат на любую карту", "False")
                .AddRight("acq_paytocont", "Оплата по договору", "False")
                .AddRight("acq_canskip", "Зарешить пропускать операцию по оплате", "False")
            End With

            With .AddGroup("shop_cashout", "Операции по кассе")
                .AddRight("cash_old", "Старый журнал кассовых операций", "False") 'OBSOLETE
                .AddRight("cash_dummy", "Разрешить проводить товар заглушку по кассе", "False")
                .AddRight("cash_manageproblems", "Управление проблемами по кассе", "False")

                With .AddGroup("cash_rko", "РКО")
                    .AddRight("cash_rko_nodev", "РКО вне кассы", "False")
                    With .AddGroup("rko_dogs", "Доступность договоров для РКО")

                        ' One switch per contract type controlling its use in RKO, keyed rko_cont_
                        ' plus the ID.
                        For Each ct As ContractType In ContractTypes
                            .AddRight("rko_cont_" & CStr(ct.ID), ct.Name, "False")
                        Next

                    End With


                End With

                .AddRight("cash_problemsfulldelete", "Удаление старых проблем по кассе", "False")

                ' Cash-operation types are sorted by Name. Their cashex_ rights go straight into
                ' shop_cashout, not into a subgroup, between the problem-deletion and
                ' record-deletion switches.
                For Each cti In From i In CashEx.CashExTypes Order By i.Name Select CType(i, CashExType)
                    .AddRight("cashex_" & cti.ID, "Доступ к: " & cti.Name, "False")
                Next
                .AddRight("cash_delall", "Удаление чужих кассовых записей", "False")

                .AddRight("cash_access", "Доступ к кассовым операциям", "False")
                .AddRight("cash_fulllist", "Все виды списаний", "False")

                ' The ladder runs my, self, shop, all. The default self is the second level and,
                ' per its label, means the user's own department.
                With .AddRight("cash_scope", "Уровень доступа к журналу", "self")
                    .AddValue("my", "По пользователю")
                    .AddValue("self", "По своему отделу")
                    .AddValue("shop", "По магазину")
                    .AddValue("all", "Все")
                End With


                .AddRight("cash_unapled", "Просмотр принятых операций", "False")
                ' The restricting "only" switches here, kkm_notcassedonly, kkm_incass_onlymy and
                ' kkm_incass_onlyunch, default to "True".
                .AddRight("kkm_notcassedonly", "Только не инкассированное", "True")
                .AddRight("cash_directapply", "Разрешить принимать документы", "False")

                ' Totals visibility levels: never, unaccepted operations only, always.
                With .AddRight("cash_viewsumm", "Показывать итоги", "no")
                    .AddValue("no", "Нет")
                    .AddValue("unchecked", "Только не принятые")
                    .AddValue("all", "Всегда")
                End With


                .AddRight("kkm_info", "Сводка по кассе", "False")
                .AddRight("kkm_zs", "Обороты по кассе", "False")

                .AddRight("kkm_incash", "Журнал инкассаций", "False")
                .AddRight("kkm_create_incass", "Инкассирование выручки", "False")
                .AddRight("kkm_incass_accept", "Принятие инкассации", "False")
                .AddRight("kkm_incass_onlymy", "Только свои инкассации", "True")
                .AddRight("kkm_incass_onlyunch", "Только не принятые инкассации", "True")
                .AddRight("kkm_incass_del", "Отмена инкассации", "False")

                .AddRight("cash_anydate", "Операции на произвольную дату", "False")
                ' Value keys carry the period as text, such as 5days and 30days; nothing here
                ' turns them into numbers. The default is today.
                With .AddRight("cash_collapsed", "Уровень доступа к журналу кассовых операций", "today")
                    .AddValue("today", "Только за сегодня")
                    .AddValue("5days", "Только за 5 дней")
                    .AddValue("30days", "Только за 30 дней")
                    .AddValue("all", "Полный")
                End With

            End With

            'Торговая точка
            With .AddGroup("revision", "Ревизия")
                .AddRight("rev_places", "Управление местами хранения", "False")
                .AddRight("rev_wizard", "Создание ревизии", "False")
                ' Revision journal scope with "no" as the default; shop is listed before dev in
                ' this ladder.
                With .AddRight("rev_journal", "Журнал ревизий", "no")
                    .AddValue("no", "Нет")
                    .AddValue("shop", "Магазин")
                    .AddValue("dev", "Отдел")
                    .AddValue("all", "Весь")
                End With
                .AddRight("rev_monitor", "Монитор ревизии", "False")
                .AddRight("rev_changeparams", "Управление параметрами", "False")
                .AddRight("rev_tasks", "Управление задачами проверки", "False")
                .AddRight("rev_documents", "Документы по ревизии", "False")
                .AddRight("rev_documentsnotclosed", "Документы по ревизии без закрытия", "False")
                .AddRight("rev_partialrevision", "Выборочная ревизия", "False")

                ' The default "no" is added as the last value here, while most other ladders in
                ' this function list "no" first.
                With .AddRight("rev_scope", "Создание ревизий для", "no")
                    .AddValue("devision", "Отдел")
                    .AddValue("shop", "Подразделение")
                    .AddValue("all", "Все")
                    .AddValue("no", "Нет")
                End With

                .AddRight("rev_delete", "Удаление ревизий", "False")
                .AddRight("rev_close", "Закрытие ревизии", "False")
                .AddRight("rev_open", "Открытие закрытой ревизии", "False")
                .AddRight("rev_summ", "Суммы в ревизии", "False")

            End With

        End With
        ' Returns the same field that was populated above rather than a new object.
        Return c_rights
    End Function

End Class
