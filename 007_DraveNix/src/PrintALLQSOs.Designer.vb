Partial Class PrintALLQSOs
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
   <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.labelMyName0 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.LblMyCall0 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.LabelRST0 = New System.Windows.Forms.Label()
        Me.LabelMode0 = New System.Windows.Forms.Label()
        Me.LabelFREQ0 = New System.Windows.Forms.Label()
        Me.LblUTC0 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.LblDayQso0 = New System.Windows.Forms.Label()
        Me.LabelDXCall0 = New System.Windows.Forms.Label()
        Me.labelMyName1 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.RadioButton4 = New System.Windows.Forms.RadioButton()
        Me.LblMyCall1 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.LabelRST1 = New System.Windows.Forms.Label()
        Me.LabelMode1 = New System.Windows.Forms.Label()
        Me.LabelFREQ1 = New System.Windows.Forms.Label()
        Me.LblUTC1 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.LblDayQso1 = New System.Windows.Forms.Label()
        Me.LabelDXCall1 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.GroupBoxLabel = New System.Windows.Forms.GroupBox()
        Me.Panel0 = New System.Windows.Forms.Panel()
        Me.Panel23 = New System.Windows.Forms.Panel()
        Me.labelMyName23 = New System.Windows.Forms.Label()
        Me.Label330 = New System.Windows.Forms.Label()
        Me.RadioButton43 = New System.Windows.Forms.RadioButton()
        Me.RadioButton44 = New System.Windows.Forms.RadioButton()
        Me.LblMyCall23 = New System.Windows.Forms.Label()
        Me.Label332 = New System.Windows.Forms.Label()
        Me.Label333 = New System.Windows.Forms.Label()
        Me.Label334 = New System.Windows.Forms.Label()
        Me.Label335 = New System.Windows.Forms.Label()
        Me.Label336 = New System.Windows.Forms.Label()
        Me.Label337 = New System.Windows.Forms.Label()
        Me.LabelRST23 = New System.Windows.Forms.Label()
        Me.LabelMode23 = New System.Windows.Forms.Label()
        Me.LabelFREQ23 = New System.Windows.Forms.Label()
        Me.LblUTC23 = New System.Windows.Forms.Label()
        Me.Label342 = New System.Windows.Forms.Label()
        Me.LblDayQso23 = New System.Windows.Forms.Label()
        Me.LabelDXCall23 = New System.Windows.Forms.Label()
        Me.Panel21 = New System.Windows.Forms.Panel()
        Me.labelMyName21 = New System.Windows.Forms.Label()
        Me.Label346 = New System.Windows.Forms.Label()
        Me.RadioButton45 = New System.Windows.Forms.RadioButton()
        Me.RadioButton46 = New System.Windows.Forms.RadioButton()
        Me.LblMyCall21 = New System.Windows.Forms.Label()
        Me.Label348 = New System.Windows.Forms.Label()
        Me.Label349 = New System.Windows.Forms.Label()
        Me.Label350 = New System.Windows.Forms.Label()
        Me.Label351 = New System.Windows.Forms.Label()
        Me.Label352 = New System.Windows.Forms.Label()
        Me.Label353 = New System.Windows.Forms.Label()
        Me.LabelRST21 = New System.Windows.Forms.Label()
        Me.LabelMode21 = New System.Windows.Forms.Label()
        Me.LabelFREQ21 = New System.Windows.Forms.Label()
        Me.LblUTC21 = New System.Windows.Forms.Label()
        Me.Label358 = New System.Windows.Forms.Label()
        Me.LblDayQso21 = New System.Windows.Forms.Label()
        Me.LabelDXCall21 = New System.Windows.Forms.Label()
        Me.Panel22 = New System.Windows.Forms.Panel()
        Me.labelMyName22 = New System.Windows.Forms.Label()
        Me.Label362 = New System.Windows.Forms.Label()
        Me.RadioButton47 = New System.Windows.Forms.RadioButton()
        Me.RadioButton48 = New System.Windows.Forms.RadioButton()
        Me.LblMyCall22 = New System.Windows.Forms.Label()
        Me.Label364 = New System.Windows.Forms.Label()
        Me.Label365 = New System.Windows.Forms.Label()
        Me.Label366 = New System.Windows.Forms.Label()
        Me.Label367 = New System.Windows.Forms.Label()
        Me.Label368 = New System.Windows.Forms.Label()
        Me.Label369 = New System.Windows.Forms.Label()
        Me.LabelRST22 = New System.Windows.Forms.Label()
        Me.LabelMode22 = New System.Windows.Forms.Label()
        Me.LabelFREQ22 = New System.Windows.Forms.Label()
        Me.LblUTC22 = New System.Windows.Forms.Label()
        Me.Label374 = New System.Windows.Forms.Label()
        Me.LblDayQso22 = New System.Windows.Forms.Label()
        Me.LabelDXCall22 = New System.Windows.Forms.Label()
        Me.Panel20 = New System.Windows.Forms.Panel()
        Me.labelMyName20 = New System.Windows.Forms.Label()
        Me.Label282 = New System.Windows.Forms.Label()
        Me.RadioButton37 = New System.Windows.Forms.RadioButton()
        Me.RadioButton38 = New System.Windows.Forms.RadioButton()
        Me.LblMyCall20 = New System.Windows.Forms.Label()
        Me.Label284 = New System.Windows.Forms.Label()
        Me.Label285 = New System.Windows.Forms.Label()
        Me.Label286 = New System.Windows.Forms.Label()
        Me.Label287 = New System.Windows.Forms.Label()
        Me.Label288 = New System.Windows.Forms.Label()
        Me.Label289 = New System.Windows.Forms.Label()
        Me.LabelRST20 = New System.Windows.Forms.Label()
        Me.LabelMode20 = New System.Windows.Forms.Label()
        Me.LabelFREQ20 = New System.Windows.Forms.Label()
        Me.LblUTC20 = New System.Windows.Forms.Label()
        Me.Label294 = New System.Windows.Forms.Label()
        Me.LblDayQso20 = New System.Windows.Forms.Label()
        Me.LabelDXCall20 = New System.Windows.Forms.Label()
        Me.Panel18 = New System.Windows.Forms.Panel()
        Me.labelMyName18 = New System.Windows.Forms.Label()
        Me.Label298 = New System.Windows.Forms.Label()
        Me.RadioButton39 = New System.Windows.Forms.RadioButton()
        Me.RadioButton40 = New System.Windows.Forms.RadioButton()
        Me.LblMyCall18 = New System.Windows.Forms.Label()
        Me.Label300 = New System.Windows.Forms.Label()
        Me.Label301 = New System.Windows.Forms.Label()
        Me.Label302 = New System.Windows.Forms.Label()
        Me.Label303 = New System.Windows.Forms.Label()
        Me.Label304 = New System.Windows.Forms.Label()
        Me.Label305 = New System.Windows.Forms.Label()
        Me.LabelRST18 = New System.Windows.Forms.Label()
        Me.LabelMode18 = New System.Windows.Forms.Label()
        Me.LabelFREQ18 = New System.Windows.Forms.Label()
        Me.LblUTC18 = New System.Windows.Forms.Label()
        Me.Label310 = New System.Windows.Forms.Label()
        Me.LblDayQso18 = New System.Windows.Forms.Label()
        Me.LabelDXCall18 = New System.Windows.Forms.Label()
        Me.Panel19 = New System.Windows.Forms.Panel()
        Me.labelMyName19 = New System.Windows.Forms.Label()
        Me.Label314 = New System.Windows.Forms.Label()
        Me.RadioButton41 = New System.Windows.Forms.RadioButton()
        Me.RadioButton42 = New System.Windows.Forms.RadioButton()
        Me.LblMyCall19 = New System.Windows.Forms.Label()
        Me.Label316 = New System.Windows.Forms.Label()
        Me.Label317 = New System.Windows.Forms.Label()
        Me.Label318 = New System.Windows.Forms.Label()
        Me.Label319 = New System.Windows.Forms.Label()
        Me.Label320 = New System.Windows.Forms.Label()
        Me.Label321 = New System.Windows.Forms.Label()
        Me.LabelRST19 = New System.Windows.Forms.Label()
        Me.LabelMode19 = New System.Windows.Forms.Label()
        Me.LabelFREQ19 = New System.Windows.Forms.Label()
        Me.LblUTC19 = New System.Windows.Forms.Label()
        Me.Label326 = New System.Windows.Forms.Label()
        Me.LblDayQso19 = New System.Windows.Forms.Label()
        Me.LabelDXCall19 = New System.Windows.Forms.Label()
        Me.Panel17 = New System.Windows.Forms.Panel()
        Me.labelMyName17 = New System.Windows.Forms.Label()
        Me.Label138 = New System.Windows.Forms.Label()
        Me.RadioButton19 = New System.Windows.Forms.RadioButton()
        Me.RadioButton20 = New System.Windows.Forms.RadioButton()
        Me.LblMyCall17 = New System.Windows.Forms.Label()
        Me.Label140 = New System.Windows.Forms.Label()
        Me.Label141 = New System.Windows.Forms.Label()
        Me.Label142 = New System.Windows.Forms.Label()
        Me.Label143 = New System.Windows.Forms.Label()
        Me.Label144 = New System.Windows.Forms.Label()
        Me.Label145 = New System.Windows.Forms.Label()
        Me.LabelRST17 = New System.Windows.Forms.Label()
        Me.LabelMode17 = New System.Windows.Forms.Label()
        Me.LabelFREQ17 = New System.Windows.Forms.Label()
        Me.LblUTC17 = New System.Windows.Forms.Label()
        Me.Label150 = New System.Windows.Forms.Label()
        Me.LblDayQso17 = New System.Windows.Forms.Label()
        Me.LabelDXCall17 = New System.Windows.Forms.Label()
        Me.Panel15 = New System.Windows.Forms.Panel()
        Me.labelMyName15 = New System.Windows.Forms.Label()
        Me.Label154 = New System.Windows.Forms.Label()
        Me.RadioButton21 = New System.Windows.Forms.RadioButton()
        Me.RadioButton22 = New System.Windows.Forms.RadioButton()
        Me.LblMyCall15 = New System.Windows.Forms.Label()
        Me.Label156 = New System.Windows.Forms.Label()
        Me.Label157 = New System.Windows.Forms.Label()
        Me.Label158 = New System.Windows.Forms.Label()
        Me.Label159 = New System.Windows.Forms.Label()
        Me.Label160 = New System.Windows.Forms.Label()
        Me.Label161 = New System.Windows.Forms.Label()
        Me.LabelRST15 = New System.Windows.Forms.Label()
        Me.LabelMode15 = New System.Windows.Forms.Label()
        Me.LabelFREQ15 = New System.Windows.Forms.Label()
        Me.LblUTC15 = New System.Windows.Forms.Label()
        Me.Label166 = New System.Windows.Forms.Label()
        Me.LblDayQso15 = New System.Windows.Forms.Label()
        Me.LabelDXCall15 = New System.Windows.Forms.Label()
        Me.Panel16 = New System.Windows.Forms.Panel()
        Me.labelMyName16 = New System.Windows.Forms.Label()
        Me.Label170 = New System.Windows.Forms.Label()
        Me.RadioButton23 = New System.Windows.Forms.RadioButton()
        Me.RadioButton24 = New System.Windows.Forms.RadioButton()
        Me.LblMyCall16 = New System.Windows.Forms.Label()
        Me.Label172 = New System.Windows.Forms.Label()
        Me.Label173 = New System.Windows.Forms.Label()
        Me.Label174 = New System.Windows.Forms.Label()
        Me.Label175 = New System.Windows.Forms.Label()
        Me.Label176 = New System.Windows.Forms.Label()
        Me.Label177 = New System.Windows.Forms.Label()
        Me.LabelRST16 = New System.Windows.Forms.Label()
        Me.LabelMode16 = New System.Windows.Forms.Label()
        Me.LabelFREQ16 = New System.Windows.Forms.Label()
        Me.LblUTC16 = New System.Windows.Forms.Label()
        Me.Label182 = New System.Windows.Forms.Label()
        Me.LblDayQso16 = New System.Windows.Forms.Label()
        Me.LabelDXCall16 = New System.Windows.Forms.Label()
        Me.Panel14 = New System.Windows.Forms.Panel()
        Me.labelMyName14 = New System.Windows.Forms.Label()
        Me.Label186 = New System.Windows.Forms.Label()
        Me.RadioButton25 = New System.Windows.Forms.RadioButton()
        Me.RadioButton26 = New System.Windows.Forms.RadioButton()
        Me.LblMyCall14 = New System.Windows.Forms.Label()
        Me.Label188 = New System.Windows.Forms.Label()
        Me.Label189 = New System.Windows.Forms.Label()
        Me.Label190 = New System.Windows.Forms.Label()
        Me.Label191 = New System.Windows.Forms.Label()
        Me.Label192 = New System.Windows.Forms.Label()
        Me.Label193 = New System.Windows.Forms.Label()
        Me.LabelRST14 = New System.Windows.Forms.Label()
        Me.LabelMode14 = New System.Windows.Forms.Label()
        Me.LabelFREQ14 = New System.Windows.Forms.Label()
        Me.LblUTC14 = New System.Windows.Forms.Label()
        Me.Label198 = New System.Windows.Forms.Label()
        Me.LblDayQso14 = New System.Windows.Forms.Label()
        Me.LabelDXCall14 = New System.Windows.Forms.Label()
        Me.Panel12 = New System.Windows.Forms.Panel()
        Me.labelMyName12 = New System.Windows.Forms.Label()
        Me.Label202 = New System.Windows.Forms.Label()
        Me.RadioButton27 = New System.Windows.Forms.RadioButton()
        Me.RadioButton28 = New System.Windows.Forms.RadioButton()
        Me.LblMyCall12 = New System.Windows.Forms.Label()
        Me.Label204 = New System.Windows.Forms.Label()
        Me.Label205 = New System.Windows.Forms.Label()
        Me.Label206 = New System.Windows.Forms.Label()
        Me.Label207 = New System.Windows.Forms.Label()
        Me.Label208 = New System.Windows.Forms.Label()
        Me.Label209 = New System.Windows.Forms.Label()
        Me.LabelRST12 = New System.Windows.Forms.Label()
        Me.LabelMode12 = New System.Windows.Forms.Label()
        Me.LabelFREQ12 = New System.Windows.Forms.Label()
        Me.LblUTC12 = New System.Windows.Forms.Label()
        Me.Label214 = New System.Windows.Forms.Label()
        Me.LblDayQso12 = New System.Windows.Forms.Label()
        Me.LabelDXCall12 = New System.Windows.Forms.Label()
        Me.Panel13 = New System.Windows.Forms.Panel()
        Me.labelMyName13 = New System.Windows.Forms.Label()
        Me.Label218 = New System.Windows.Forms.Label()
        Me.RadioButton29 = New System.Windows.Forms.RadioButton()
        Me.RadioButton30 = New System.Windows.Forms.RadioButton()
        Me.LblMyCall13 = New System.Windows.Forms.Label()
        Me.Label220 = New System.Windows.Forms.Label()
        Me.Label221 = New System.Windows.Forms.Label()
        Me.Label222 = New System.Windows.Forms.Label()
        Me.Label223 = New System.Windows.Forms.Label()
        Me.Label224 = New System.Windows.Forms.Label()
        Me.Label225 = New System.Windows.Forms.Label()
        Me.LabelRST13 = New System.Windows.Forms.Label()
        Me.LabelMode13 = New System.Windows.Forms.Label()
        Me.LabelFREQ13 = New System.Windows.Forms.Label()
        Me.LblUTC13 = New System.Windows.Forms.Label()
        Me.Label230 = New System.Windows.Forms.Label()
        Me.LblDayQso13 = New System.Windows.Forms.Label()
        Me.LabelDXCall13 = New System.Windows.Forms.Label()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.labelMyName11 = New System.Windows.Forms.Label()
        Me.Label234 = New System.Windows.Forms.Label()
        Me.RadioButton31 = New System.Windows.Forms.RadioButton()
        Me.RadioButton32 = New System.Windows.Forms.RadioButton()
        Me.LblMyCall11 = New System.Windows.Forms.Label()
        Me.Label236 = New System.Windows.Forms.Label()
        Me.Label237 = New System.Windows.Forms.Label()
        Me.Label238 = New System.Windows.Forms.Label()
        Me.Label239 = New System.Windows.Forms.Label()
        Me.Label240 = New System.Windows.Forms.Label()
        Me.Label241 = New System.Windows.Forms.Label()
        Me.LabelRST11 = New System.Windows.Forms.Label()
        Me.LabelMode11 = New System.Windows.Forms.Label()
        Me.LabelFREQ11 = New System.Windows.Forms.Label()
        Me.LblUTC11 = New System.Windows.Forms.Label()
        Me.Label246 = New System.Windows.Forms.Label()
        Me.LblDayQso11 = New System.Windows.Forms.Label()
        Me.LabelDXCall11 = New System.Windows.Forms.Label()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.labelMyName9 = New System.Windows.Forms.Label()
        Me.Label250 = New System.Windows.Forms.Label()
        Me.RadioButton33 = New System.Windows.Forms.RadioButton()
        Me.RadioButton34 = New System.Windows.Forms.RadioButton()
        Me.LblMyCall9 = New System.Windows.Forms.Label()
        Me.Label252 = New System.Windows.Forms.Label()
        Me.Label253 = New System.Windows.Forms.Label()
        Me.Label254 = New System.Windows.Forms.Label()
        Me.Label255 = New System.Windows.Forms.Label()
        Me.Label256 = New System.Windows.Forms.Label()
        Me.Label257 = New System.Windows.Forms.Label()
        Me.LabelRST9 = New System.Windows.Forms.Label()
        Me.LabelMode9 = New System.Windows.Forms.Label()
        Me.LabelFREQ9 = New System.Windows.Forms.Label()
        Me.LblUTC9 = New System.Windows.Forms.Label()
        Me.Label262 = New System.Windows.Forms.Label()
        Me.LblDayQso9 = New System.Windows.Forms.Label()
        Me.LabelDXCall9 = New System.Windows.Forms.Label()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.labelMyName10 = New System.Windows.Forms.Label()
        Me.Label266 = New System.Windows.Forms.Label()
        Me.RadioButton35 = New System.Windows.Forms.RadioButton()
        Me.RadioButton36 = New System.Windows.Forms.RadioButton()
        Me.LblMyCall10 = New System.Windows.Forms.Label()
        Me.Label268 = New System.Windows.Forms.Label()
        Me.Label269 = New System.Windows.Forms.Label()
        Me.Label270 = New System.Windows.Forms.Label()
        Me.Label271 = New System.Windows.Forms.Label()
        Me.Label272 = New System.Windows.Forms.Label()
        Me.Label273 = New System.Windows.Forms.Label()
        Me.LabelRST10 = New System.Windows.Forms.Label()
        Me.LabelMode10 = New System.Windows.Forms.Label()
        Me.LabelFREQ10 = New System.Windows.Forms.Label()
        Me.LblUTC10 = New System.Windows.Forms.Label()
        Me.Label278 = New System.Windows.Forms.Label()
        Me.LblDayQso10 = New System.Windows.Forms.Label()
        Me.LabelDXCall10 = New System.Windows.Forms.Label()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.labelMyName8 = New System.Windows.Forms.Label()
        Me.Label90 = New System.Windows.Forms.Label()
        Me.RadioButton13 = New System.Windows.Forms.RadioButton()
        Me.RadioButton14 = New System.Windows.Forms.RadioButton()
        Me.LblMyCall8 = New System.Windows.Forms.Label()
        Me.Label92 = New System.Windows.Forms.Label()
        Me.Label93 = New System.Windows.Forms.Label()
        Me.Label94 = New System.Windows.Forms.Label()
        Me.Label95 = New System.Windows.Forms.Label()
        Me.Label96 = New System.Windows.Forms.Label()
        Me.Label97 = New System.Windows.Forms.Label()
        Me.LabelRST8 = New System.Windows.Forms.Label()
        Me.LabelMode8 = New System.Windows.Forms.Label()
        Me.LabelFREQ8 = New System.Windows.Forms.Label()
        Me.LblUTC8 = New System.Windows.Forms.Label()
        Me.Label102 = New System.Windows.Forms.Label()
        Me.LblDayQso8 = New System.Windows.Forms.Label()
        Me.LabelDXCall8 = New System.Windows.Forms.Label()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.labelMyName6 = New System.Windows.Forms.Label()
        Me.Label106 = New System.Windows.Forms.Label()
        Me.RadioButton15 = New System.Windows.Forms.RadioButton()
        Me.RadioButton16 = New System.Windows.Forms.RadioButton()
        Me.LblMyCall6 = New System.Windows.Forms.Label()
        Me.Label108 = New System.Windows.Forms.Label()
        Me.Label109 = New System.Windows.Forms.Label()
        Me.Label110 = New System.Windows.Forms.Label()
        Me.Label111 = New System.Windows.Forms.Label()
        Me.Label112 = New System.Windows.Forms.Label()
        Me.Label113 = New System.Windows.Forms.Label()
        Me.LabelRST6 = New System.Windows.Forms.Label()
        Me.LabelMode6 = New System.Windows.Forms.Label()
        Me.LabelFREQ6 = New System.Windows.Forms.Label()
        Me.LblUTC6 = New System.Windows.Forms.Label()
        Me.Label118 = New System.Windows.Forms.Label()
        Me.LblDayQso6 = New System.Windows.Forms.Label()
        Me.LabelDXCall6 = New System.Windows.Forms.Label()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.labelMyName7 = New System.Windows.Forms.Label()
        Me.Label122 = New System.Windows.Forms.Label()
        Me.RadioButton17 = New System.Windows.Forms.RadioButton()
        Me.RadioButton18 = New System.Windows.Forms.RadioButton()
        Me.LblMyCall7 = New System.Windows.Forms.Label()
        Me.Label124 = New System.Windows.Forms.Label()
        Me.Label125 = New System.Windows.Forms.Label()
        Me.Label126 = New System.Windows.Forms.Label()
        Me.Label127 = New System.Windows.Forms.Label()
        Me.Label128 = New System.Windows.Forms.Label()
        Me.Label129 = New System.Windows.Forms.Label()
        Me.LabelRST7 = New System.Windows.Forms.Label()
        Me.LabelMode7 = New System.Windows.Forms.Label()
        Me.LabelFREQ7 = New System.Windows.Forms.Label()
        Me.LblUTC7 = New System.Windows.Forms.Label()
        Me.Label134 = New System.Windows.Forms.Label()
        Me.LblDayQso7 = New System.Windows.Forms.Label()
        Me.LabelDXCall7 = New System.Windows.Forms.Label()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.labelMyName5 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.RadioButton7 = New System.Windows.Forms.RadioButton()
        Me.RadioButton8 = New System.Windows.Forms.RadioButton()
        Me.LblMyCall5 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.LabelRST5 = New System.Windows.Forms.Label()
        Me.LabelMode5 = New System.Windows.Forms.Label()
        Me.LabelFREQ5 = New System.Windows.Forms.Label()
        Me.LblUTC5 = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.LblDayQso5 = New System.Windows.Forms.Label()
        Me.LabelDXCall5 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.labelMyName3 = New System.Windows.Forms.Label()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.RadioButton9 = New System.Windows.Forms.RadioButton()
        Me.RadioButton10 = New System.Windows.Forms.RadioButton()
        Me.LblMyCall3 = New System.Windows.Forms.Label()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.LabelRST3 = New System.Windows.Forms.Label()
        Me.LabelMode3 = New System.Windows.Forms.Label()
        Me.LabelFREQ3 = New System.Windows.Forms.Label()
        Me.LblUTC3 = New System.Windows.Forms.Label()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.LblDayQso3 = New System.Windows.Forms.Label()
        Me.LabelDXCall3 = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.labelMyName4 = New System.Windows.Forms.Label()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.RadioButton11 = New System.Windows.Forms.RadioButton()
        Me.RadioButton12 = New System.Windows.Forms.RadioButton()
        Me.LblMyCall4 = New System.Windows.Forms.Label()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.Label80 = New System.Windows.Forms.Label()
        Me.Label81 = New System.Windows.Forms.Label()
        Me.LabelRST4 = New System.Windows.Forms.Label()
        Me.LabelMode4 = New System.Windows.Forms.Label()
        Me.LabelFREQ4 = New System.Windows.Forms.Label()
        Me.LblUTC4 = New System.Windows.Forms.Label()
        Me.Label86 = New System.Windows.Forms.Label()
        Me.LblDayQso4 = New System.Windows.Forms.Label()
        Me.LabelDXCall4 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.labelMyName2 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.RadioButton5 = New System.Windows.Forms.RadioButton()
        Me.RadioButton6 = New System.Windows.Forms.RadioButton()
        Me.LblMyCall2 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.LabelRST2 = New System.Windows.Forms.Label()
        Me.LabelMode2 = New System.Windows.Forms.Label()
        Me.LabelFREQ2 = New System.Windows.Forms.Label()
        Me.LblUTC2 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.LblDayQso2 = New System.Windows.Forms.Label()
        Me.LabelDXCall2 = New System.Windows.Forms.Label()
        Me.ButtonPreviwLabel = New System.Windows.Forms.Button()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.ButtonLabelSetup = New System.Windows.Forms.Button()
        Me.PageSetupDialog1 = New System.Windows.Forms.PageSetupDialog()
        Me.ButtonPrintLabel = New System.Windows.Forms.Button()
        Me.Panel1.SuspendLayout()
        Me.GroupBoxLabel.SuspendLayout()
        Me.Panel0.SuspendLayout()
        Me.Panel23.SuspendLayout()
        Me.Panel21.SuspendLayout()
        Me.Panel22.SuspendLayout()
        Me.Panel20.SuspendLayout()
        Me.Panel18.SuspendLayout()
        Me.Panel19.SuspendLayout()
        Me.Panel17.SuspendLayout()
        Me.Panel15.SuspendLayout()
        Me.Panel16.SuspendLayout()
        Me.Panel14.SuspendLayout()
        Me.Panel12.SuspendLayout()
        Me.Panel13.SuspendLayout()
        Me.Panel11.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.Panel10.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'labelMyName0
        '
        Me.labelMyName0.AutoSize = True
        Me.labelMyName0.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelMyName0.Location = New System.Drawing.Point(154, 106)
        Me.labelMyName0.Name = "labelMyName0"
        Me.labelMyName0.Size = New System.Drawing.Size(7, 9)
        Me.labelMyName0.TabIndex = 34
        Me.labelMyName0.Text = "."
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(125, 106)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(23, 9)
        Me.Label6.TabIndex = 33
        Me.Label6.Text = "73 de"
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton2.Location = New System.Drawing.Point(66, 104)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(53, 13)
        Me.RadioButton2.TabIndex = 32
        Me.RadioButton2.TabStop = True
        Me.RadioButton2.Text = "TNX Qsl"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton1.Location = New System.Drawing.Point(8, 104)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(52, 13)
        Me.RadioButton1.TabIndex = 31
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "PSE Qsl"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'LblMyCall0
        '
        Me.LblMyCall0.AutoSize = True
        Me.LblMyCall0.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblMyCall0.ForeColor = System.Drawing.Color.Black
        Me.LblMyCall0.Location = New System.Drawing.Point(102, 3)
        Me.LblMyCall0.Name = "LblMyCall0"
        Me.LblMyCall0.Size = New System.Drawing.Size(39, 9)
        Me.LblMyCall0.TabIndex = 3
        Me.LblMyCall0.Text = "MyCall:"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Black
        Me.Label19.Location = New System.Drawing.Point(147, 5)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(81, 7)
        Me.Label19.TabIndex = 30
        Me.Label19.Text = "CFM 2 way QSO(s)"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(165, 69)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(29, 13)
        Me.Label5.TabIndex = 29
        Me.Label5.Text = "RST"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(97, 69)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(34, 13)
        Me.Label4.TabIndex = 28
        Me.Label4.Text = "Mode"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(5, 69)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(36, 13)
        Me.Label3.TabIndex = 27
        Me.Label3.Text = "FREQ"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(129, 41)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(29, 13)
        Me.Label2.TabIndex = 26
        Me.Label2.Text = "UTC"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(5, 41)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(30, 13)
        Me.Label1.TabIndex = 25
        Me.Label1.Text = "Date"
        '
        'LabelRST0
        '
        Me.LabelRST0.AccessibleDescription = "0"
        Me.LabelRST0.AutoSize = True
        Me.LabelRST0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelRST0.ForeColor = System.Drawing.Color.Black
        Me.LabelRST0.Location = New System.Drawing.Point(192, 69)
        Me.LabelRST0.Name = "LabelRST0"
        Me.LabelRST0.Size = New System.Drawing.Size(11, 13)
        Me.LabelRST0.TabIndex = 13
        Me.LabelRST0.Text = "."
        '
        'LabelMode0
        '
        Me.LabelMode0.AutoSize = True
        Me.LabelMode0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMode0.ForeColor = System.Drawing.Color.Black
        Me.LabelMode0.Location = New System.Drawing.Point(130, 69)
        Me.LabelMode0.Name = "LabelMode0"
        Me.LabelMode0.Size = New System.Drawing.Size(11, 13)
        Me.LabelMode0.TabIndex = 12
        Me.LabelMode0.Text = "."
        '
        'LabelFREQ0
        '
        Me.LabelFREQ0.AutoSize = True
        Me.LabelFREQ0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelFREQ0.ForeColor = System.Drawing.Color.Black
        Me.LabelFREQ0.Location = New System.Drawing.Point(39, 69)
        Me.LabelFREQ0.Name = "LabelFREQ0"
        Me.LabelFREQ0.Size = New System.Drawing.Size(11, 13)
        Me.LabelFREQ0.TabIndex = 11
        Me.LabelFREQ0.Text = "."
        '
        'LblUTC0
        '
        Me.LblUTC0.AutoSize = True
        Me.LblUTC0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblUTC0.ForeColor = System.Drawing.Color.Black
        Me.LblUTC0.Location = New System.Drawing.Point(157, 40)
        Me.LblUTC0.Name = "LblUTC0"
        Me.LblUTC0.Size = New System.Drawing.Size(11, 13)
        Me.LblUTC0.TabIndex = 10
        Me.LblUTC0.Text = "."
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Black
        Me.Label16.Location = New System.Drawing.Point(3, 20)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(63, 13)
        Me.Label16.TabIndex = 24
        Me.Label16.Text = "To Radio:"
        '
        'LblDayQso0
        '
        Me.LblDayQso0.AutoSize = True
        Me.LblDayQso0.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblDayQso0.ForeColor = System.Drawing.Color.Black
        Me.LblDayQso0.Location = New System.Drawing.Point(39, 39)
        Me.LblDayQso0.Name = "LblDayQso0"
        Me.LblDayQso0.Size = New System.Drawing.Size(12, 16)
        Me.LblDayQso0.TabIndex = 9
        Me.LblDayQso0.Text = "."
        '
        'LabelDXCall0
        '
        Me.LabelDXCall0.AutoSize = True
        Me.LabelDXCall0.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDXCall0.ForeColor = System.Drawing.Color.Black
        Me.LabelDXCall0.Location = New System.Drawing.Point(72, 18)
        Me.LabelDXCall0.Name = "LabelDXCall0"
        Me.LabelDXCall0.Size = New System.Drawing.Size(69, 16)
        Me.LabelDXCall0.TabIndex = 23
        Me.LabelDXCall0.Text = "CALL-DX"
        '
        'labelMyName1
        '
        Me.labelMyName1.AutoSize = True
        Me.labelMyName1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelMyName1.Location = New System.Drawing.Point(154, 106)
        Me.labelMyName1.Name = "labelMyName1"
        Me.labelMyName1.Size = New System.Drawing.Size(7, 9)
        Me.labelMyName1.TabIndex = 34
        Me.labelMyName1.Text = "."
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(125, 106)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(23, 9)
        Me.Label9.TabIndex = 33
        Me.Label9.Text = "73 de"
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton3.Location = New System.Drawing.Point(66, 104)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(53, 13)
        Me.RadioButton3.TabIndex = 32
        Me.RadioButton3.TabStop = True
        Me.RadioButton3.Text = "TNX Qsl"
        Me.RadioButton3.UseVisualStyleBackColor = True
        '
        'RadioButton4
        '
        Me.RadioButton4.AutoSize = True
        Me.RadioButton4.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton4.Location = New System.Drawing.Point(8, 104)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(52, 13)
        Me.RadioButton4.TabIndex = 31
        Me.RadioButton4.TabStop = True
        Me.RadioButton4.Text = "PSE Qsl"
        Me.RadioButton4.UseVisualStyleBackColor = True
        '
        'LblMyCall1
        '
        Me.LblMyCall1.AutoSize = True
        Me.LblMyCall1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblMyCall1.ForeColor = System.Drawing.Color.Black
        Me.LblMyCall1.Location = New System.Drawing.Point(102, 3)
        Me.LblMyCall1.Name = "LblMyCall1"
        Me.LblMyCall1.Size = New System.Drawing.Size(39, 9)
        Me.LblMyCall1.TabIndex = 3
        Me.LblMyCall1.Text = "MyCall:"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(147, 5)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(81, 7)
        Me.Label11.TabIndex = 30
        Me.Label11.Text = "CFM 2 way QSO(s)"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(165, 69)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(29, 13)
        Me.Label12.TabIndex = 29
        Me.Label12.Text = "RST"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(97, 69)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(34, 13)
        Me.Label13.TabIndex = 28
        Me.Label13.Text = "Mode"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(5, 69)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(36, 13)
        Me.Label14.TabIndex = 27
        Me.Label14.Text = "FREQ"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(129, 41)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(29, 13)
        Me.Label15.TabIndex = 26
        Me.Label15.Text = "UTC"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(5, 41)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(30, 13)
        Me.Label18.TabIndex = 25
        Me.Label18.Text = "Date"
        '
        'LabelRST1
        '
        Me.LabelRST1.AccessibleDescription = "0"
        Me.LabelRST1.AutoSize = True
        Me.LabelRST1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelRST1.ForeColor = System.Drawing.Color.Black
        Me.LabelRST1.Location = New System.Drawing.Point(192, 69)
        Me.LabelRST1.Name = "LabelRST1"
        Me.LabelRST1.Size = New System.Drawing.Size(11, 13)
        Me.LabelRST1.TabIndex = 13
        Me.LabelRST1.Text = "."
        '
        'LabelMode1
        '
        Me.LabelMode1.AutoSize = True
        Me.LabelMode1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMode1.ForeColor = System.Drawing.Color.Black
        Me.LabelMode1.Location = New System.Drawing.Point(130, 69)
        Me.LabelMode1.Name = "LabelMode1"
        Me.LabelMode1.Size = New System.Drawing.Size(11, 13)
        Me.LabelMode1.TabIndex = 12
        Me.LabelMode1.Text = "."
        '
        'LabelFREQ1
        '
        Me.LabelFREQ1.AutoSize = True
        Me.LabelFREQ1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelFREQ1.ForeColor = System.Drawing.Color.Black
        Me.LabelFREQ1.Location = New System.Drawing.Point(39, 69)
        Me.LabelFREQ1.Name = "LabelFREQ1"
        Me.LabelFREQ1.Size = New System.Drawing.Size(11, 13)
        Me.LabelFREQ1.TabIndex = 11
        Me.LabelFREQ1.Text = "."
        '
        'LblUTC1
        '
        Me.LblUTC1.AutoSize = True
        Me.LblUTC1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblUTC1.ForeColor = System.Drawing.Color.Black
        Me.LblUTC1.Location = New System.Drawing.Point(157, 40)
        Me.LblUTC1.Name = "LblUTC1"
        Me.LblUTC1.Size = New System.Drawing.Size(11, 13)
        Me.LblUTC1.TabIndex = 10
        Me.LblUTC1.Text = "."
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.Black
        Me.Label24.Location = New System.Drawing.Point(3, 20)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(63, 13)
        Me.Label24.TabIndex = 24
        Me.Label24.Text = "To Radio:"
        '
        'LblDayQso1
        '
        Me.LblDayQso1.AutoSize = True
        Me.LblDayQso1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblDayQso1.ForeColor = System.Drawing.Color.Black
        Me.LblDayQso1.Location = New System.Drawing.Point(39, 39)
        Me.LblDayQso1.Name = "LblDayQso1"
        Me.LblDayQso1.Size = New System.Drawing.Size(12, 16)
        Me.LblDayQso1.TabIndex = 9
        Me.LblDayQso1.Text = "."
        '
        'LabelDXCall1
        '
        Me.LabelDXCall1.AutoSize = True
        Me.LabelDXCall1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDXCall1.ForeColor = System.Drawing.Color.Black
        Me.LabelDXCall1.Location = New System.Drawing.Point(72, 18)
        Me.LabelDXCall1.Name = "LabelDXCall1"
        Me.LabelDXCall1.Size = New System.Drawing.Size(69, 16)
        Me.LabelDXCall1.TabIndex = 23
        Me.LabelDXCall1.Text = "CALL-DX"
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.labelMyName1)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.RadioButton3)
        Me.Panel1.Controls.Add(Me.RadioButton4)
        Me.Panel1.Controls.Add(Me.LblMyCall1)
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Controls.Add(Me.Label12)
        Me.Panel1.Controls.Add(Me.Label13)
        Me.Panel1.Controls.Add(Me.Label14)
        Me.Panel1.Controls.Add(Me.Label15)
        Me.Panel1.Controls.Add(Me.Label18)
        Me.Panel1.Controls.Add(Me.LabelRST1)
        Me.Panel1.Controls.Add(Me.LabelMode1)
        Me.Panel1.Controls.Add(Me.LabelFREQ1)
        Me.Panel1.Controls.Add(Me.LblUTC1)
        Me.Panel1.Controls.Add(Me.Label24)
        Me.Panel1.Controls.Add(Me.LblDayQso1)
        Me.Panel1.Controls.Add(Me.LabelDXCall1)
        Me.Panel1.Location = New System.Drawing.Point(243, 19)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(233, 126)
        Me.Panel1.TabIndex = 1
        '
        'GroupBoxLabel
        '
        Me.GroupBoxLabel.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.GroupBoxLabel.Controls.Add(Me.Panel0)
        Me.GroupBoxLabel.Controls.Add(Me.Panel23)
        Me.GroupBoxLabel.Controls.Add(Me.Panel21)
        Me.GroupBoxLabel.Controls.Add(Me.Panel22)
        Me.GroupBoxLabel.Controls.Add(Me.Panel20)
        Me.GroupBoxLabel.Controls.Add(Me.Panel18)
        Me.GroupBoxLabel.Controls.Add(Me.Panel19)
        Me.GroupBoxLabel.Controls.Add(Me.Panel17)
        Me.GroupBoxLabel.Controls.Add(Me.Panel15)
        Me.GroupBoxLabel.Controls.Add(Me.Panel16)
        Me.GroupBoxLabel.Controls.Add(Me.Panel14)
        Me.GroupBoxLabel.Controls.Add(Me.Panel12)
        Me.GroupBoxLabel.Controls.Add(Me.Panel13)
        Me.GroupBoxLabel.Controls.Add(Me.Panel11)
        Me.GroupBoxLabel.Controls.Add(Me.Panel9)
        Me.GroupBoxLabel.Controls.Add(Me.Panel10)
        Me.GroupBoxLabel.Controls.Add(Me.Panel8)
        Me.GroupBoxLabel.Controls.Add(Me.Panel6)
        Me.GroupBoxLabel.Controls.Add(Me.Panel7)
        Me.GroupBoxLabel.Controls.Add(Me.Panel5)
        Me.GroupBoxLabel.Controls.Add(Me.Panel3)
        Me.GroupBoxLabel.Controls.Add(Me.Panel4)
        Me.GroupBoxLabel.Controls.Add(Me.Panel2)
        Me.GroupBoxLabel.Controls.Add(Me.Panel1)
        Me.GroupBoxLabel.Location = New System.Drawing.Point(1, 12)
        Me.GroupBoxLabel.Name = "GroupBoxLabel"
        Me.GroupBoxLabel.Size = New System.Drawing.Size(730, 1081)
        Me.GroupBoxLabel.TabIndex = 2
        Me.GroupBoxLabel.TabStop = False
        Me.GroupBoxLabel.Text = "Label"
        '
        'Panel0
        '
        Me.Panel0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel0.Controls.Add(Me.labelMyName0)
        Me.Panel0.Controls.Add(Me.Label6)
        Me.Panel0.Controls.Add(Me.RadioButton2)
        Me.Panel0.Controls.Add(Me.RadioButton1)
        Me.Panel0.Controls.Add(Me.LblMyCall0)
        Me.Panel0.Controls.Add(Me.Label19)
        Me.Panel0.Controls.Add(Me.Label5)
        Me.Panel0.Controls.Add(Me.Label4)
        Me.Panel0.Controls.Add(Me.Label3)
        Me.Panel0.Controls.Add(Me.Label2)
        Me.Panel0.Controls.Add(Me.Label1)
        Me.Panel0.Controls.Add(Me.LabelRST0)
        Me.Panel0.Controls.Add(Me.LabelMode0)
        Me.Panel0.Controls.Add(Me.LabelFREQ0)
        Me.Panel0.Controls.Add(Me.LblUTC0)
        Me.Panel0.Controls.Add(Me.LblDayQso0)
        Me.Panel0.Controls.Add(Me.LabelDXCall0)
        Me.Panel0.Controls.Add(Me.Label16)
        Me.Panel0.Location = New System.Drawing.Point(4, 19)
        Me.Panel0.Name = "Panel0"
        Me.Panel0.Size = New System.Drawing.Size(233, 126)
        Me.Panel0.TabIndex = 0
        '
        'Panel23
        '
        Me.Panel23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel23.Controls.Add(Me.labelMyName23)
        Me.Panel23.Controls.Add(Me.Label330)
        Me.Panel23.Controls.Add(Me.RadioButton43)
        Me.Panel23.Controls.Add(Me.RadioButton44)
        Me.Panel23.Controls.Add(Me.LblMyCall23)
        Me.Panel23.Controls.Add(Me.Label332)
        Me.Panel23.Controls.Add(Me.Label333)
        Me.Panel23.Controls.Add(Me.Label334)
        Me.Panel23.Controls.Add(Me.Label335)
        Me.Panel23.Controls.Add(Me.Label336)
        Me.Panel23.Controls.Add(Me.Label337)
        Me.Panel23.Controls.Add(Me.LabelRST23)
        Me.Panel23.Controls.Add(Me.LabelMode23)
        Me.Panel23.Controls.Add(Me.LabelFREQ23)
        Me.Panel23.Controls.Add(Me.LblUTC23)
        Me.Panel23.Controls.Add(Me.Label342)
        Me.Panel23.Controls.Add(Me.LblDayQso23)
        Me.Panel23.Controls.Add(Me.LabelDXCall23)
        Me.Panel23.Location = New System.Drawing.Point(482, 943)
        Me.Panel23.Name = "Panel23"
        Me.Panel23.Size = New System.Drawing.Size(233, 126)
        Me.Panel23.TabIndex = 23
        '
        'labelMyName23
        '
        Me.labelMyName23.AutoSize = True
        Me.labelMyName23.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelMyName23.Location = New System.Drawing.Point(154, 106)
        Me.labelMyName23.Name = "labelMyName23"
        Me.labelMyName23.Size = New System.Drawing.Size(7, 9)
        Me.labelMyName23.TabIndex = 34
        Me.labelMyName23.Text = "."
        '
        'Label330
        '
        Me.Label330.AutoSize = True
        Me.Label330.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label330.Location = New System.Drawing.Point(125, 106)
        Me.Label330.Name = "Label330"
        Me.Label330.Size = New System.Drawing.Size(23, 9)
        Me.Label330.TabIndex = 33
        Me.Label330.Text = "73 de"
        '
        'RadioButton43
        '
        Me.RadioButton43.AutoSize = True
        Me.RadioButton43.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton43.Location = New System.Drawing.Point(66, 104)
        Me.RadioButton43.Name = "RadioButton43"
        Me.RadioButton43.Size = New System.Drawing.Size(53, 13)
        Me.RadioButton43.TabIndex = 32
        Me.RadioButton43.TabStop = True
        Me.RadioButton43.Text = "TNX Qsl"
        Me.RadioButton43.UseVisualStyleBackColor = True
        '
        'RadioButton44
        '
        Me.RadioButton44.AutoSize = True
        Me.RadioButton44.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton44.Location = New System.Drawing.Point(8, 104)
        Me.RadioButton44.Name = "RadioButton44"
        Me.RadioButton44.Size = New System.Drawing.Size(52, 13)
        Me.RadioButton44.TabIndex = 31
        Me.RadioButton44.TabStop = True
        Me.RadioButton44.Text = "PSE Qsl"
        Me.RadioButton44.UseVisualStyleBackColor = True
        '
        'LblMyCall23
        '
        Me.LblMyCall23.AutoSize = True
        Me.LblMyCall23.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblMyCall23.ForeColor = System.Drawing.Color.Black
        Me.LblMyCall23.Location = New System.Drawing.Point(102, 3)
        Me.LblMyCall23.Name = "LblMyCall23"
        Me.LblMyCall23.Size = New System.Drawing.Size(39, 9)
        Me.LblMyCall23.TabIndex = 3
        Me.LblMyCall23.Text = "MyCall:"
        '
        'Label332
        '
        Me.Label332.AutoSize = True
        Me.Label332.BackColor = System.Drawing.Color.Transparent
        Me.Label332.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label332.ForeColor = System.Drawing.Color.Black
        Me.Label332.Location = New System.Drawing.Point(147, 5)
        Me.Label332.Name = "Label332"
        Me.Label332.Size = New System.Drawing.Size(81, 7)
        Me.Label332.TabIndex = 30
        Me.Label332.Text = "CFM 2 way QSO(s)"
        '
        'Label333
        '
        Me.Label333.AutoSize = True
        Me.Label333.Location = New System.Drawing.Point(165, 69)
        Me.Label333.Name = "Label333"
        Me.Label333.Size = New System.Drawing.Size(29, 13)
        Me.Label333.TabIndex = 29
        Me.Label333.Text = "RST"
        '
        'Label334
        '
        Me.Label334.AutoSize = True
        Me.Label334.Location = New System.Drawing.Point(97, 69)
        Me.Label334.Name = "Label334"
        Me.Label334.Size = New System.Drawing.Size(34, 13)
        Me.Label334.TabIndex = 28
        Me.Label334.Text = "Mode"
        '
        'Label335
        '
        Me.Label335.AutoSize = True
        Me.Label335.Location = New System.Drawing.Point(5, 69)
        Me.Label335.Name = "Label335"
        Me.Label335.Size = New System.Drawing.Size(36, 13)
        Me.Label335.TabIndex = 27
        Me.Label335.Text = "FREQ"
        '
        'Label336
        '
        Me.Label336.AutoSize = True
        Me.Label336.Location = New System.Drawing.Point(129, 41)
        Me.Label336.Name = "Label336"
        Me.Label336.Size = New System.Drawing.Size(29, 13)
        Me.Label336.TabIndex = 26
        Me.Label336.Text = "UTC"
        '
        'Label337
        '
        Me.Label337.AutoSize = True
        Me.Label337.Location = New System.Drawing.Point(5, 41)
        Me.Label337.Name = "Label337"
        Me.Label337.Size = New System.Drawing.Size(30, 13)
        Me.Label337.TabIndex = 25
        Me.Label337.Text = "Date"
        '
        'LabelRST23
        '
        Me.LabelRST23.AccessibleDescription = "0"
        Me.LabelRST23.AutoSize = True
        Me.LabelRST23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelRST23.ForeColor = System.Drawing.Color.Black
        Me.LabelRST23.Location = New System.Drawing.Point(192, 69)
        Me.LabelRST23.Name = "LabelRST23"
        Me.LabelRST23.Size = New System.Drawing.Size(11, 13)
        Me.LabelRST23.TabIndex = 13
        Me.LabelRST23.Text = "."
        '
        'LabelMode23
        '
        Me.LabelMode23.AutoSize = True
        Me.LabelMode23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMode23.ForeColor = System.Drawing.Color.Black
        Me.LabelMode23.Location = New System.Drawing.Point(130, 69)
        Me.LabelMode23.Name = "LabelMode23"
        Me.LabelMode23.Size = New System.Drawing.Size(11, 13)
        Me.LabelMode23.TabIndex = 12
        Me.LabelMode23.Text = "."
        '
        'LabelFREQ23
        '
        Me.LabelFREQ23.AutoSize = True
        Me.LabelFREQ23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelFREQ23.ForeColor = System.Drawing.Color.Black
        Me.LabelFREQ23.Location = New System.Drawing.Point(39, 69)
        Me.LabelFREQ23.Name = "LabelFREQ23"
        Me.LabelFREQ23.Size = New System.Drawing.Size(11, 13)
        Me.LabelFREQ23.TabIndex = 11
        Me.LabelFREQ23.Text = "."
        '
        'LblUTC23
        '
        Me.LblUTC23.AutoSize = True
        Me.LblUTC23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblUTC23.ForeColor = System.Drawing.Color.Black
        Me.LblUTC23.Location = New System.Drawing.Point(157, 40)
        Me.LblUTC23.Name = "LblUTC23"
        Me.LblUTC23.Size = New System.Drawing.Size(11, 13)
        Me.LblUTC23.TabIndex = 10
        Me.LblUTC23.Text = "."
        '
        'Label342
        '
        Me.Label342.AutoSize = True
        Me.Label342.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label342.ForeColor = System.Drawing.Color.Black
        Me.Label342.Location = New System.Drawing.Point(3, 20)
        Me.Label342.Name = "Label342"
        Me.Label342.Size = New System.Drawing.Size(63, 13)
        Me.Label342.TabIndex = 24
        Me.Label342.Text = "To Radio:"
        '
        'LblDayQso23
        '
        Me.LblDayQso23.AutoSize = True
        Me.LblDayQso23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblDayQso23.ForeColor = System.Drawing.Color.Black
        Me.LblDayQso23.Location = New System.Drawing.Point(39, 39)
        Me.LblDayQso23.Name = "LblDayQso23"
        Me.LblDayQso23.Size = New System.Drawing.Size(12, 16)
        Me.LblDayQso23.TabIndex = 9
        Me.LblDayQso23.Text = "."
        '
        'LabelDXCall23
        '
        Me.LabelDXCall23.AutoSize = True
        Me.LabelDXCall23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDXCall23.ForeColor = System.Drawing.Color.Black
        Me.LabelDXCall23.Location = New System.Drawing.Point(72, 18)
        Me.LabelDXCall23.Name = "LabelDXCall23"
        Me.LabelDXCall23.Size = New System.Drawing.Size(69, 16)
        Me.LabelDXCall23.TabIndex = 23
        Me.LabelDXCall23.Text = "CALL-DX"
        '
        'Panel21
        '
        Me.Panel21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel21.Controls.Add(Me.labelMyName21)
        Me.Panel21.Controls.Add(Me.Label346)
        Me.Panel21.Controls.Add(Me.RadioButton45)
        Me.Panel21.Controls.Add(Me.RadioButton46)
        Me.Panel21.Controls.Add(Me.LblMyCall21)
        Me.Panel21.Controls.Add(Me.Label348)
        Me.Panel21.Controls.Add(Me.Label349)
        Me.Panel21.Controls.Add(Me.Label350)
        Me.Panel21.Controls.Add(Me.Label351)
        Me.Panel21.Controls.Add(Me.Label352)
        Me.Panel21.Controls.Add(Me.Label353)
        Me.Panel21.Controls.Add(Me.LabelRST21)
        Me.Panel21.Controls.Add(Me.LabelMode21)
        Me.Panel21.Controls.Add(Me.LabelFREQ21)
        Me.Panel21.Controls.Add(Me.LblUTC21)
        Me.Panel21.Controls.Add(Me.Label358)
        Me.Panel21.Controls.Add(Me.LblDayQso21)
        Me.Panel21.Controls.Add(Me.LabelDXCall21)
        Me.Panel21.Location = New System.Drawing.Point(4, 943)
        Me.Panel21.Name = "Panel21"
        Me.Panel21.Size = New System.Drawing.Size(233, 126)
        Me.Panel21.TabIndex = 21
        '
        'labelMyName21
        '
        Me.labelMyName21.AutoSize = True
        Me.labelMyName21.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelMyName21.Location = New System.Drawing.Point(154, 106)
        Me.labelMyName21.Name = "labelMyName21"
        Me.labelMyName21.Size = New System.Drawing.Size(7, 9)
        Me.labelMyName21.TabIndex = 34
        Me.labelMyName21.Text = "."
        '
        'Label346
        '
        Me.Label346.AutoSize = True
        Me.Label346.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label346.Location = New System.Drawing.Point(125, 106)
        Me.Label346.Name = "Label346"
        Me.Label346.Size = New System.Drawing.Size(23, 9)
        Me.Label346.TabIndex = 33
        Me.Label346.Text = "73 de"
        '
        'RadioButton45
        '
        Me.RadioButton45.AutoSize = True
        Me.RadioButton45.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton45.Location = New System.Drawing.Point(66, 104)
        Me.RadioButton45.Name = "RadioButton45"
        Me.RadioButton45.Size = New System.Drawing.Size(53, 13)
        Me.RadioButton45.TabIndex = 32
        Me.RadioButton45.TabStop = True
        Me.RadioButton45.Text = "TNX Qsl"
        Me.RadioButton45.UseVisualStyleBackColor = True
        '
        'RadioButton46
        '
        Me.RadioButton46.AutoSize = True
        Me.InitializeComponentPart2()
        Me.InitializeComponentPart3()
        Me.InitializeComponentPart4()
        Me.InitializeComponentPart5()
    End Sub
End Class
