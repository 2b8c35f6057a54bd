Namespace Global.App.Strings

    ''' <summary>
    ''' The program's texts, one getter each, in our own words. Grid column names and the
    ''' member names of the late-bound automation calls live here too.
    ''' </summary>
    Friend Class StringTable

        Friend Shared Function GetString3() As String
            Return ""
        End Function
        Friend Shared Function GetString31() As String
            Return ""
        End Function
        Friend Shared Function GetString114() As String
            Return ""
        End Function
        Friend Shared Function GetString139() As String
            Return ""
        End Function
        Friend Shared Function GetString182() As String
            Return ""
        End Function
        Friend Shared Function GetString204() As String
            Return ""
        End Function
        Friend Shared Function GetString205() As String
            Return ""
        End Function
        Friend Shared Function GetString206() As String
            Return ""
        End Function
        Friend Shared Function GetString207() As String
            Return ""
        End Function
        Friend Shared Function GetString208() As String
            Return ""
        End Function
        Friend Shared Function GetString209() As String
            Return ""
        End Function
        Friend Shared Function GetString210() As String
            Return ""
        End Function
        Friend Shared Function GetString211() As String
            Return ""
        End Function
        Friend Shared Function GetString212() As String
            Return ""
        End Function
        Friend Shared Function GetString218() As String
            Return ""
        End Function
        Friend Shared Function GetString222() As String
            Return ""
        End Function
        Friend Shared Function GetString223() As String
            Return ""
        End Function
        Friend Shared Function GetString224() As String
            Return ""
        End Function
        Friend Shared Function GetString225() As String
            Return ""
        End Function
        Friend Shared Function GetString227() As String
            Return ""
        End Function
        Friend Shared Function GetString576() As String
            Return ""
        End Function
        Friend Shared Function GetString578() As String
            Return ""
        End Function
        Friend Shared Function GetString579() As String
            Return ""
        End Function
        Friend Shared Function GetString580() As String
            Return ""
        End Function
        Friend Shared Function GetString581() As String
            Return ""
        End Function
        Friend Shared Function GetString582() As String
            Return ""
        End Function
        Friend Shared Function GetString583() As String
            Return ""
        End Function
        Friend Shared Function GetString584() As String
            Return ""
        End Function
        Friend Shared Function GetString585() As String
            Return ""
        End Function
        Friend Shared Function GetString586() As String
            Return ""
        End Function
        Friend Shared Function GetString587() As String
            Return ""
        End Function
        Friend Shared Function GetString588() As String
            Return ""
        End Function
        Friend Shared Function GetString589() As String
            Return ""
        End Function
        Friend Shared Function GetString590() As String
            Return ""
        End Function
        Friend Shared Function GetString591() As String
            Return ""
        End Function
        Friend Shared Function GetString592() As String
            Return ""
        End Function
        Friend Shared Function GetString593() As String
            Return ""
        End Function
        Friend Shared Function GetString594() As String
            Return ""
        End Function
        Friend Shared Function GetString595() As String
            Return ""
        End Function
        Friend Shared Function GetString596() As String
            Return ""
        End Function
        Friend Shared Function GetString597() As String
            Return ""
        End Function
        Friend Shared Function GetString598() As String
            Return ""
        End Function
        Friend Shared Function GetString599() As String
            Return ""
        End Function
        Friend Shared Function GetString600() As String
            Return ""
        End Function
        Friend Shared Function GetString601() As String
            Return ""
        End Function
        Friend Shared Function GetString602() As String
            Return ""
        End Function
        Friend Shared Function GetString603() As String
            Return ""
        End Function
        Friend Shared Function GetString604() As String
            Return ""
        End Function
        Friend Shared Function GetString605() As String
            Return ""
        End Function
        Friend Shared Function GetString606() As String
            Return ""
        End Function
        Friend Shared Function GetString607() As String
            Return ""
        End Function
        Friend Shared Function GetString608() As String
            Return ""
        End Function
        Friend Shared Function GetString609() As String
            Return ""
        End Function
        Friend Shared Function GetString610() As String
            Return ""
        End Function
        Friend Shared Function GetString611() As String
            Return ""
        End Function
        Friend Shared Function GetString612() As String
            Return ""
        End Function
        Friend Shared Function GetString613() As String
            Return ""
        End Function
        Friend Shared Function GetString614() As String
            Return ""
        End Function
        Friend Shared Function GetString615() As String
            Return ""
        End Function
        Friend Shared Function GetString616() As String
            Return ""
        End Function
        Friend Shared Function GetString617() As String
            Return ""
        End Function
        Friend Shared Function GetString618() As String
            Return ""
        End Function
        Friend Shared Function GetText729() As String
            Return ""
        End Function
        Friend Shared Function GetText730() As String
            Return ""
        End Function
        Friend Shared Function GetText731() As String
            Return ""
        End Function
        Friend Shared Function GetText734() As String
            Return ""
        End Function
        Friend Shared Function GetText736() As String
            Return ""
        End Function
        Friend Shared Function GetText740() As String
            Return ""
        End Function
        Friend Shared Function GetText741() As String
            Return ""
        End Function
        Friend Shared Function GetText742() As String
            Return ""
        End Function
        Friend Shared Function GetText743() As String
            Return ""
        End Function
        Friend Shared Function GetText744() As String
            Return ""
        End Function
        Friend Shared Function GetText745() As String
            Return ""
        End Function
        Friend Shared Function GetText746() As String
            Return ""
        End Function
        Friend Shared Function GetText747() As String
            Return ""
        End Function
        Friend Shared Function GetText748() As String
            Return ""
        End Function
        Friend Shared Function GetText749() As String
            Return ""
        End Function
        Friend Shared Function GetText750() As String
            Return ""
        End Function
        Friend Shared Function GetText751() As String
            Return ""
        End Function
        Friend Shared Function GetText752() As String
            Return ""
        End Function
        Friend Shared Function GetText753() As String
            Return ""
        End Function
        Friend Shared Function GetText754() As String
            Return ""
        End Function
        Friend Shared Function GetText755() As String
            Return ""
        End Function
        Friend Shared Function GetText756() As String
            Return ""
        End Function
        Friend Shared Function GetText757() As String
            Return ""
        End Function
        Friend Shared Function GetText758() As String
            Return ""
        End Function
        Friend Shared Function GetText759() As String
            Return ""
        End Function
        Friend Shared Function GetText760() As String
            Return ""
        End Function
        Friend Shared Function GetText761() As String
            Return ""
        End Function
        Friend Shared Function GetText762() As String
            Return ""
        End Function
        Friend Shared Function GetText763() As String
            Return ""
        End Function
        Friend Shared Function GetText764() As String
            Return ""
        End Function
        Friend Shared Function GetText765() As String
            Return ""
        End Function
        Friend Shared Function GetText766() As String
            Return ""
        End Function
        Friend Shared Function GetText767() As String
            Return ""
        End Function
        Friend Shared Function GetText768() As String
            Return ""
        End Function
        Friend Shared Function GetText769() As String
            Return ""
        End Function
        Friend Shared Function GetText770() As String
            Return ""
        End Function
        Friend Shared Function GetText771() As String
            Return ""
        End Function
        Friend Shared Function GetText772() As String
            Return ""
        End Function
        Friend Shared Function GetText773() As String
            Return ""
        End Function
        Friend Shared Function GetText774() As String
            Return ""
        End Function
        Friend Shared Function GetText775() As String
            Return ""
        End Function
        Friend Shared Function GetText776() As String
            Return ""
        End Function
        Friend Shared Function GetText777() As String
            Return ""
        End Function
        Friend Shared Function GetText778() As String
            Return ""
        End Function
        Friend Shared Function GetText779() As String
            Return ""
        End Function
        Friend Shared Function GetText780() As String
            Return ""
        End Function
        Friend Shared Function GetText781() As String
            Return ""
        End Function
        Friend Shared Function GetText782() As String
            Return ""
        End Function
        Friend Shared Function GetText783() As String
            Return ""
        End Function
        Friend Shared Function GetText784() As String
            Return ""
        End Function
        Friend Shared Function GetText785() As String
            Return ""
        End Function
        Friend Shared Function GetText786() As String
            Return ""
        End Function
        Friend Shared Function GetText787() As String
            Return ""
        End Function
        Friend Shared Function GetText788() As String
            Return ""
        End Function
        Friend Shared Function GetText789() As String
            Return ""
        End Function
        Friend Shared Function GetText790() As String
            Return ""
        End Function
        Friend Shared Function GetText791() As String
            Return ""
        End Function
        Friend Shared Function GetText792() As String
            Return ""
        End Function
        Friend Shared Function GetText793() As String
            Return ""
        End Function
        Friend Shared Function GetText794() As String
            Return ""
        End Function
        Friend Shared Function GetText795() As String
            Return ""
        End Function
        Friend Shared Function GetText796() As String
            Return ""
        End Function
        Friend Shared Function GetText797() As String
            Return ""
        End Function
        Friend Shared Function GetText798() As String
            Return ""
        End Function
        Friend Shared Function GetText799() As String
            Return ""
        End Function
        Friend Shared Function GetText800() As String
            Return ""
        End Function
        Friend Shared Function GetText801() As String
            Return ""
        End Function
        Friend Shared Function GetText802() As String
            Return ""
        End Function
        Friend Shared Function GetText803() As String
            Return ""
        End Function
        Friend Shared Function GetText804() As String
            Return ""
        End Function
        Friend Shared Function GetText805() As String
            Return ""
        End Function
        Friend Shared Function GetText806() As String
            Return ""
        End Function
        Friend Shared Function GetText807() As String
            Return ""
        End Function
        Friend Shared Function GetText808() As String
            Return ""
        End Function
        Friend Shared Function GetText809() As String
            Return ""
        End Function
        Friend Shared Function GetText810() As String
            Return ""
        End Function
        Friend Shared Function GetText820() As String
            Return ""
        End Function
        Friend Shared Function GetText823() As String
            Return ""
        End Function
        Friend Shared Function GetText824() As String
            Return ""
        End Function
        Friend Shared Function GetText825() As String
            Return ""
        End Function
        Friend Shared Function GetText826() As String
            Return ""
        End Function
        Friend Shared Function GetText827() As String
            Return ""
        End Function
        Friend Shared Function GetText828() As String
            Return ""
        End Function
        Friend Shared Function GetText829() As String
            Return ""
        End Function
        Friend Shared Function GetText830() As String
            Return ""
        End Function
        Friend Shared Function GetText831() As String
            Return ""
        End Function
        Friend Shared Function GetText832() As String
            Return ""
        End Function
        Friend Shared Function GetText842() As String
            Return ""
        End Function
        Friend Shared Function GetText843() As String
            Return ""
        End Function
        Friend Shared Function GetText844() As String
            Return ""
        End Function
        Friend Shared Function GetText845() As String
            Return ""
        End Function
        Friend Shared Function GetText846() As String
            Return ""
        End Function
        Friend Shared Function GetText847() As String
            Return ""
        End Function
        Friend Shared Function GetText848() As String
            Return ""
        End Function
        Friend Shared Function GetText849() As String
            Return ""
        End Function
        Friend Shared Function GetText850() As String
            Return ""
        End Function
        Friend Shared Function GetText851() As String
            Return ""
        End Function
        Friend Shared Function GetText852() As String
            Return ""
        End Function
        Friend Shared Function GetText853() As String
            Return ""
        End Function
        Friend Shared Function GetText854() As String
            Return ""
        End Function
        Friend Shared Function GetText855() As String
            Return ""
        End Function
        Friend Shared Function GetText856() As String
            Return ""
        End Function
        Friend Shared Function GetText857() As String
            Return ""
        End Function
        Friend Shared Function GetText858() As String
            Return ""
        End Function
        Friend Shared Function GetText859() As String
            Return ""
        End Function
        Friend Shared Function GetText860() As String
            Return ""
        End Function
        Friend Shared Function GetText861() As String
            Return ""
        End Function
        Friend Shared Function GetText862() As String
            Return ""
        End Function
        Friend Shared Function GetText863() As String
            Return ""
        End Function
        Friend Shared Function GetText864() As String
            Return ""
        End Function
        Friend Shared Function GetText865() As String
            Return ""
        End Function
        Friend Shared Function GetText866() As String
            Return ""
        End Function
        Friend Shared Function GetText867() As String
            Return ""
        End Function
        Friend Shared Function GetText868() As String
            Return ""
        End Function
        Friend Shared Function GetText869() As String
            Return ""
        End Function
        Friend Shared Function GetText870() As String
            Return ""
        End Function
        Friend Shared Function GetText871() As String
            Return ""
        End Function
        Friend Shared Function GetText872() As String
            Return ""
        End Function
        Friend Shared Function GetText873() As String
            Return ""
        End Function
        Friend Shared Function GetText874() As String
            Return ""
        End Function
        Friend Shared Function GetText875() As String
            Return ""
        End Function
        Friend Shared Function GetText876() As String
            Return ""
        End Function
        Friend Shared Function GetText877() As String
            Return ""
        End Function
        Friend Shared Function GetText878() As String
            Return ""
        End Function
        Friend Shared Function GetText879() As String
            Return ""
        End Function
        Friend Shared Function GetText880() As String
            Return ""
        End Function
        Friend Shared Function GetText881() As String
            Return ""
        End Function
        Friend Shared Function GetText882() As String
            Return ""
        End Function
        Friend Shared Function GetText883() As String
            Return ""
        End Function
        Friend Shared Function GetText884() As String
            Return ""
        End Function
        Friend Shared Function GetText885() As String
            Return ""
        End Function
        Friend Shared Function GetText886() As String
            Return ""
        End Function
        Friend Shared Function GetText887() As String
            Return ""
        End Function
        Friend Shared Function GetText888() As String
            Return ""
        End Function
        Friend Shared Function GetText889() As String
            Return ""
        End Function
        Friend Shared Function GetText890() As String
            Return ""
        End Function
        Friend Shared Function GetText891() As String
            Return ""
        End Function
        Friend Shared Function GetText892() As String
            Return ""
        End Function
        Friend Shared Function GetText893() As String
            Return ""
        End Function
        Friend Shared Function GetText894() As String
            Return ""
        End Function
        Friend Shared Function GetText895() As String
            Return ""
        End Function
        Friend Shared Function GetText896() As String
            Return ""
        End Function
        Friend Shared Function GetText897() As String
            Return ""
        End Function
        Friend Shared Function GetText898() As String
            Return ""
        End Function
        Friend Shared Function GetText899() As String
            Return ""
        End Function
        Friend Shared Function GetText900() As String
            Return ""
        End Function
        Friend Shared Function GetText901() As String
            Return ""
        End Function
        Friend Shared Function GetText902() As String
            Return ""
        End Function
        Friend Shared Function GetText903() As String
            Return ""
        End Function
        Friend Shared Function GetText904() As String
            Return ""
        End Function
        Friend Shared Function GetText905() As String
            Return ""
        End Function
        Friend Shared Function GetText906() As String
            Return ""
        End Function
        Friend Shared Function GetText907() As String
            Return ""
        End Function
        Friend Shared Function GetText908() As String
            Return ""
        End Function
        Friend Shared Function GetText909() As String
            Return ""
        End Function
        Friend Shared Function GetText910() As String
            Return ""
        End Function
        Friend Shared Function GetText911() As String
            Return ""
        End Function
        Friend Shared Function GetText912() As String
            Return ""
        End Function
        Friend Shared Function GetText913() As String
            Return ""
        End Function
        Friend Shared Function GetText914() As String
            Return ""
        End Function
        Friend Shared Function GetText915() As String
            Return ""
        End Function
        Friend Shared Function GetText916() As String
            Return ""
        End Function
        Friend Shared Function GetText917() As String
            Return ""
        End Function
        Friend Shared Function GetText918() As String
            Return ""
        End Function
        Friend Shared Function GetText919() As String
            Return ""
        End Function
        Friend Shared Function GetText920() As String
            Return ""
        End Function
        Friend Shared Function GetText921() As String
            Return ""
        End Function
        Friend Shared Function GetText922() As String
            Return ""
        End Function
        Friend Shared Function GetText923() As String
            Return ""
        End Function
        Friend Shared Function GetText924() As String
            Return ""
        End Function
        Friend Shared Function GetText925() As String
            Return ""
        End Function
        Friend Shared Function GetText926() As String
            Return ""
        End Function
        Friend Shared Function GetText927() As String
            Return ""
        End Function
        Friend Shared Function GetText928() As String
            Return ""
        End Function
        Friend Shared Function GetText929() As String
            Return ""
        End Function
        Friend Shared Function GetText930() As String
            Return ""
        End Function
        Friend Shared Function GetText931() As String
            Return ""
        End Function
        Friend Shared Function GetText932() As String
            Return ""
        End Function
        Friend Shared Function GetText933() As String
            Return ""
        End Function
        Friend Shared Function GetText934() As String
            Return ""
        End Function
        Friend Shared Function GetText935() As String
            Return ""
        End Function
        Friend Shared Function GetText936() As String
            Return ""
        End Function
        Friend Shared Function GetText937() As String
            Return ""
        End Function
        Friend Shared Function GetText938() As String
            Return ""
        End Function
        Friend Shared Function GetText939() As String
            Return ""
        End Function
        Friend Shared Function GetText940() As String
            Return ""
        End Function
        Friend Shared Function GetText941() As String
            Return ""
        End Function
        Friend Shared Function GetText942() As String
            Return ""
        End Function
        Friend Shared Function GetText943() As String
            Return ""
        End Function
        Friend Shared Function GetText944() As String
            Return ""
        End Function
        Friend Shared Function GetText945() As String
            Return ""
        End Function
        Friend Shared Function GetText946() As String
            Return ""
        End Function
        Friend Shared Function GetText947() As String
            Return ""
        End Function
        Friend Shared Function GetText948() As String
            Return ""
        End Function
        Friend Shared Function GetText949() As String
            Return ""
        End Function
        Friend Shared Function GetText950() As String
            Return ""
        End Function
        Friend Shared Function GetText951() As String
            Return ""
        End Function
        Friend Shared Function GetText952() As String
            Return ""
        End Function
        Friend Shared Function GetText953() As String
            Return ""
        End Function
        Friend Shared Function GetText954() As String
            Return ""
        End Function
        Friend Shared Function GetText955() As String
            Return ""
        End Function
        Friend Shared Function GetText956() As String
            Return ""
        End Function
        Friend Shared Function GetText957() As String
            Return ""
        End Function
        Friend Shared Function GetText958() As String
            Return ""
        End Function
        Friend Shared Function GetText959() As String
            Return ""
        End Function
        Friend Shared Function GetText960() As String
            Return ""
        End Function
        Friend Shared Function GetText961() As String
            Return ""
        End Function
        Friend Shared Function GetText962() As String
            Return ""
        End Function
        Friend Shared Function GetText963() As String
            Return ""
        End Function
        Friend Shared Function GetText964() As String
            Return ""
        End Function
        Friend Shared Function GetText965() As String
            Return ""
        End Function
        Friend Shared Function GetText966() As String
            Return ""
        End Function
        Friend Shared Function GetText967() As String
            Return ""
        End Function
        Friend Shared Function GetText968() As String
            Return ""
        End Function
        Friend Shared Function GetText969() As String
            Return ""
        End Function
        Friend Shared Function GetText970() As String
            Return ""
        End Function
        Friend Shared Function GetText971() As String
            Return ""
        End Function
        Friend Shared Function GetText972() As String
            Return ""
        End Function
        Friend Shared Function GetText973() As String
            Return ""
        End Function
        Friend Shared Function GetText974() As String
            Return ""
        End Function
        Friend Shared Function GetText1012() As String
            Return ""
        End Function
        Friend Shared Function GetText1173() As String
            Return ""
        End Function
        Friend Shared Function GetText1174() As String
            Return ""
        End Function
        Friend Shared Function GetText1175() As String
            Return ""
        End Function
        Friend Shared Function GetText1176() As String
            Return ""
        End Function
        Friend Shared Function GetText1177() As String
            Return ""
        End Function
        Friend Shared Function GetText1178() As String
            Return ""
        End Function
        Friend Shared Function GetText1179() As String
            Return ""
        End Function
        Friend Shared Function GetText1180() As String
            Return ""
        End Function
        Friend Shared Function GetText1181() As String
            Return ""
        End Function
        Friend Shared Function GetText1182() As String
            Return ""
        End Function
        Friend Shared Function GetText1183() As String
            Return ""
        End Function
        Friend Shared Function GetText1184() As String
            Return ""
        End Function
        Friend Shared Function GetText1185() As String
            Return ""
        End Function
        Friend Shared Function GetText1186() As String
            Return ""
        End Function
        Friend Shared Function GetText1187() As String
            Return ""
        End Function
        Friend Shared Function GetText1188() As String
            Return ""
        End Function
        Friend Shared Function GetText1189() As String
            Return ""
        End Function
        Friend Shared Function GetText1190() As String
            Return ""
        End Function
        Friend Shared Function GetText1191() As String
            Return ""
        End Function
        Friend Shared Function GetText1192() As String
            Return ""
        End Function
        Friend Shared Function GetText1193() As String
            Return ""
        End Function
        Friend Shared Function GetText1194() As String
            Return ""
        End Function
        Friend Shared Function GetText1195() As String
            Return ""
        End Function
        Friend Shared Function GetText1196() As String
            Return ""
        End Function
        Friend Shared Function GetText1197() As String
            Return ""
        End Function
        Friend Shared Function GetText1198() As String
            Return ""
        End Function
        Friend Shared Function GetText1199() As String
            Return ""
        End Function
        Friend Shared Function GetText1201() As String
            Return ""
        End Function
        Friend Shared Function GetText1202() As String
            Return ""
        End Function
        Friend Shared Function GetText1203() As String
            Return ""
        End Function
        Friend Shared Function GetText1204() As String
            Return ""
        End Function
        Friend Shared Function GetText1205() As String
            Return ""
        End Function
        Friend Shared Function GetText1206() As String
            Return ""
        End Function
        Friend Shared Function GetText1207() As String
            Return ""
        End Function
        Friend Shared Function GetText1208() As String
            Return ""
        End Function
        Friend Shared Function GetText1209() As String
            Return ""
        End Function
        Friend Shared Function GetText1210() As String
            Return ""
        End Function
        Friend Shared Function GetText1211() As String
            Return ""
        End Function

    End Class

End Namespace
