''' <summary>
''' Holds the shared inputs, intermediate results and per-section tables of the equipment design
''' calculation as Public fields of a Visual Basic module, so other modules and forms all read and
''' write one copy without passing arguments. Nothing here computes or checks a value: numbers start
''' at 0, Booleans at False and Strings at Nothing until other code assigns them, and values persist
''' for the life of the application. The per-section tables are fixed-size arrays, most with upper
''' bound 100, and the ModuleWord report routines read them from index 1 up to a caller-supplied
''' count. Any step that fills a field must therefore run before the steps or report lines that read
''' it.
''' </summary>
Module ModuleVariable

    ''' <summary>
    ''' Posai and PosaiP are separate fields even though their descriptions match, so assigning one
    ''' leaves the other unchanged.
    ''' </summary>
    Public Posai As Double              '设备轴线与水平面的夹角
    Public PosaiP As Double             '设备轴线与水平面的夹角
    Public Gama As Double               '设备环筒与水平面的夹角
    ''' <summary>
    ''' Figures quoted in these comments, such as 1.7 here or 0.5 for WeldFi, are never assigned in
    ''' this module; each field stays 0 until code sets it.
    ''' </summary>
    Public RouDui As Double             '堆积密度，手册上查取的，堆积密度RouDui=1.7t/m3
    Public RouReal As Double            '料斗的密度，为1.8~2.4t/m3
    Public AngleAnXi As Double          '物料的安息角，见手册

    ''' <summary>
    ''' A is visible to the whole project, and Visual Basic names ignore case, so a local variable
    ''' or parameter named a inside any procedure hides this field there.
    ''' </summary>
    Public A As Double                  '1/2倍的环筒角度
    Public wuliaoName As String         '物料名称
    Public T1 As Double                 '环筒料斗中物料的平均温度，（>>26000<<）
    Public Vstore As Double             '料斗储存量
    Public Di As Double                 '上段管子内径
    ''' <summary>
    ''' Like A, H is a project-wide one-letter name that a local h would hide; HE, H00 and Hmat are
    ''' separate fields that share only the prefix.
    ''' </summary>
    Public H As Double                  '上段管子全长
    Public TopTheta As Double           '料斗上锥体半顶角
    Public BotTheta As Double           '料斗下锥体半顶角
    Public BotTheta2 As Double          '料斗直边段的锥形角
    Public Ahc As Double                '料斗直边段的长度
    Public BetaCone As Double           '物料向料斗下淌半锥角
    Public P0 As Double                 '料斗承受压力，取1.25kg/cm2=1.25*10^4Pa
    Public Pout As Double              '可通过最大颗粒的最小当量直径
    Public Temp As Double               '物料的温度，见手册
    Public Cd As Double                 '粉类腐蚀裕量
    Public WeldFi As Double             '焊接系数，手册上取0.5
    Public PDout As Double              '环筒外径
    Public Tg As Double                 '物料温度下材料许用应力

    Public alfmax As Double             '地震系数的最大值，由烈度值确定
    Public alf As Double                '地震系数
    '地震系数、重力加速度、小于1.0mm颗粒近似球体

    Public Cz As Double                 '地震影响系数，根据烈度、场地类别、长周期结构系数和特征周期确定
    ''' <summary>
    ''' gravity is an ordinary field, not a constant, so any formula that reads it before assignment
    ''' gets 0.
    ''' </summary>
    Public gravity As Double            '重力加速度
    '地震系数、重力加速度、小于1.0mm颗粒近似球体

    Public m0 As Double                 '包括物料、支座在内的单位高度上的质量
    Public m01 As Double                '上筒体单位长度上的质量
    Public m02 As Double                '漏斗主体单位长度上的质量

    '由x=FCR*(PDout-Emain)/2/Emain求出，EMain为主体钢板使用厚度，钢板过厚时可计算是否含此项增加的质量

    Public Emain As Double              '主体钢板使用厚度
    Public Eskirt As Double             '裙座钢板使用厚度
    Public MainMsteel As Double         '主体钢板设计厚度
    Public SkirtMsteel As Double        '裙座钢板设计厚度
    Public Mhtotal As Double            '总质量
    Public Plattotal As Double          '平台总重
    Public Heattotal As Double          '保温层总重
    Public InMtotal As Double           '人孔、管线、液体总重
    ''' <summary>
    ''' Nothing here keeps Ntotal equal to any combination of Nmain and Nskirt; each holds only what
    ''' was last assigned. When one of them is used as an index into the tables below, it must stay
    ''' within their bounds, for example at most 100 for MainL or ShellL.
    ''' </summary>
    Public Nmain As Integer             '主题分段节数
    Public Nskirt As Integer            '裙筒分段节数
    Public Ntotal As Integer            '总节数
    Public Cmain As Double              '主体腐蚀裕量
    Public Cskirt As Double             '裙筒腐蚀裕量
    ''' <summary>
    ''' No description is given for this flag; it reads False until assigned.
    ''' </summary>
    Public MaxIsMSeis As Boolean
    Public AddRein As Boolean           '是否进行连接部位验算
    Public H00 As Double                '筒体总高度
    Public Hmat As Double               '衬里和耐热材料厚度之和
    ''' <summary>
    ''' MaxSigTheta and the SigTheta array share no storage, so filling the array does not update
    ''' this maximum.
    ''' </summary>
    Public MaxSigTheta As Double        '环向应力最大值
    Public MaxSigZten As Double         '由压力引起的轴向应力最大值
    Public MaxSigZL As Double           '轴向应力之和
    Public MaxSigZCr As Double          '轴向应力许用值
    '    应力校核部分，含膨胀节变量
    Public SigMainA As Double           '筒体材料在设计温度下的弯曲应力许用值
    Public SigSkirtA As Double          '裙座材料在设计温度下的弯曲应力许用值
    Public HE As Double                 '筒体和封头处折算长度
    Public Pcr As Double                '设计外压力
    ''' <summary>
    ''' Krein, Nloc and NBot are Integers that read 0 until set, so a stored 0 looks the same as a
    ''' value never assigned.
    ''' </summary>
    Public Krein As Integer             '是否设置加强圈
    Public Nloc As Integer              '加强圈位置选择
    '************底部参数设置
    Public NBot As Integer              '是否设置加强圈
    Public DoTop As Double              '上筒体直径
    Public DoBot As Double              '下筒体直径
    Public EBot As Double               '上筒圈使用钢板名义厚度
    Public RouBot As Double             '密度
    Public SigBotA As Double            '筒体材料在设计温度下的弯曲应力许用值
    Public Cbot As Double               '上筒腐蚀裕量
    '************底部参数设置

    '***********材料选择，顶部参数设置
    Public Pcbot As Double              '离心机重量
    Public alfbot As Double             '基础载荷减小系数
    Public mc As Double                 '上部动点总载
    Public mbot As Double               '除上筒、料斗、衬里、物料总量外的总载
    Public qcBot As Double              '载荷下的筒体单位长度上的轴向力
    Public qsbot As Double              '自重下的筒体单位长度上的轴向力
    Public BhBot As Double              '底盘宽度
    Public BsBot As Double              '腹板宽度
    Public RihBot As Double             '主肋高度
    Public qlbot As Double              '离心力作用下的单位长度上轴向力
    Public FBot As Double               '上筒底部处剪切力
    Public Abot As Double               '上筒环截面积
    Public SigThetalbot As Double       '离心作用下上筒环截面应力
    '***********材料选择，顶部参数设置

    '***********材料选择，底部参数设置
    Public alftop As Double             '地震系数
    Public deltntop As Double           '物料对筒壁水平投影面积上的正压力
    Public deltetop As Double           '物料对筒壁水平投影面积上的正压力
    Public deltCaltop As Double         '料斗的最大厚度（不包括衬里）
    Public deltCaltop1 As Double        '喇叭口小端厚度
    Public deltCaltop2 As Double        '喇叭口大端厚度
    Public mtop As Double               '除料斗、衬里外，物料之外所有部件静载之总和
    Public potop As Double              '喇叭口深度
    Public po1top As Double             '按斜面法确定的某处法向压力分布量级
    Public po2top As Double             '沿整段锥体的均匀分布的量级
    Public po3top As Double             '按筒壁粗糙度求得的量级
    Public Etop As Double               '上锥体使用钢板的名义厚度
    Public Routop As Double             '钢板密度
    Public SigtopA As Double            '筒体材料在设计温度下的弯曲应力许用值
    Public Ctop As Double               '上锥腐蚀裕量
    Public SigThetaTop As Double        '上锥体大端地震力作用下的环向应力
    '***********材料选择，底部参数设置

    '*********梁设置参数
    Public Nbeam As Integer
    Public Wbeam As Double
    Public Mmaxbeam As Double
    Public Zminbeam As Double
    Public Ebeam As Double
    Public SigBeamA As Double
    Public qctop As Double
    Public qstop As Double
    Public Bhtop As Double
    Public Bstop As Double
    Public Rittop As Double
    Public qltop As Double
    Public Ftop As Double
    Public Atop As Double
    Public SigThetaltop As Double
    '*********梁设置参数
    '******************基础强度********************************
    Public Psnow As Double              '顶部雪载，按工艺条件给出
    Public Ws As Double                 '顶部地震载荷和振动载荷中的较大值
    Public RouMain As Double            '筒体密度
    Public RouSkirt As Double           '裙座密度

    Public Mme As Double                '筒体纵向弯矩
    Public Leme As Double               '筒体截面系数
    Public Mome As Double               '平台上操作重量
    Public LiveTop As Double            '顶部平台活载
    Public EquipTop As Double           '上筒体重量
    ''' <summary>
    ''' Txterror reads False until some code sets it.
    ''' </summary>
    Public Txterror As Boolean

    '顶部平台设计
    Public AngleSkirt As Double         '平台最大倾斜角度
    Public SigSkirtAZH As Double        '在自重和操作载荷作用下裙座A-A截面上的拉伸应力
    Public Hskirthh As Double           '裙座呼吸孔高度
    ''' <summary>
    ''' Slm1, Slm2, Sbm1, Sbm2, Sdeltm1 and Sdeltm2 are scalars that share no storage with the Slm,
    ''' Sbm and Sdeltm arrays, so Slm1 and Slm(1) can differ unless code copies one into the other.
    ''' </summary>
    Public Slm1 As Double
    Public Slm2 As Double
    Public Sbm1 As Double
    Public Sbm2 As Double
    Public Sdeltm1 As Double
    Public Sdeltm2 As Double
    Public Asm As Double
    Public Zsm As Double
    Public Dism As Double
    Public Mmaxhh As Double
    Public Mwindhh As Double
    Public Mseishh As Double
    Public m0hh As Double
    Public Fvhh As Double
    Public khh As Integer

    Public ALtop As Double
    Public ALshell As Double
    Public AL As Double
    Public Aj As Double                 '裙座筒壁的轴向总面积
    Public AjAllow As Double            '裙座筒壁的轴向总面积的许用值
    Public ps As Double                 '裙座座材料的屈服点  {但此处有一个问题：裙座材料的名字}
    Public MmaxJJskirt As Double
    Public m0JJ As Double               '筒体顶部（设备与裙座焊接处）的总静载量
    Public FvJJ As Double               '裙座上地震剪力
    Public Zw As Double
    Public Aw As Double
    Public Rwt As Double
    Public MwJJ As Double
    Public ZwLa As Double
    Public AwLa As Double

    Public SigJJjian1 As Double         '拉应力
    Public SigJJjian2 As Double         '剪应力
    Public SigJJla As Double            '按拉应力校核时的组合应力
    Public SigJJA As Double             '许用组合压力
    Public SigReL As Double             '组合应力许用值
    '地脚螺栓计算
    Public EBase As Double
    Public SigBaseA As Double
    Public RouBase As Double
    Public DiBase As Double
    Public Dobase As Double
    Public DeltBase As Double
    Public DeltBaseCal As Double
    Public bBase As Double
    Public Lbase As Double
    Public Zb As Double
    Public Ab As Double
    Public Sigbmax As Double
    Public Sigbmax1 As Double
    Public Sigbmax2 As Double

    Public Ms As Double
    Public Mx As Double
    Public My As Double
    Public Cx As Double
    Public Cy As Double
    Public SigBoltA As Double
    Public CBolt As Double
    ''' <summary>
    ''' NBolt, like NJin, is a Double. Where it is converted to an Integer, Visual Basic rounds
    ''' halves to the even neighbour, so 2.5 becomes 2 and 3.5 becomes 4.
    ''' </summary>
    Public NBolt As Double
    Public DBolt As Double

    Public SigBolt As Double
    Public SigBolt1 As Double
    Public SigBolt2 As Double

    '连接部位设计
    Public EJin As Double
    Public SigJinA As Double
    Public NJin As Double
    Public LkJin As Double
    Public L2Jin As Double
    Public DeltJin As Double
    Public Fbolt As Double
    Public SigJinCr As Double
    Public RcJin As Double
    Public Lamda As Double
    Public LamdaC As Double
    Public NiuJin As Double
    Public SigGaiA As Double
    Public DeltGai As Double
    Public d3 As Double
    Public L3 As Double
    Public DeltDian As Double
    Public d2 As Double
    Public L4 As Double
    Public SigGai As Double

    Public BoltLkJin As Double
    Public BoltL3 As Double
    Public BoltDeltJin As Double
    Public BoltDeltGai As Double
    Public BoltDeltDian As Double
    Public BoltL1 As Double
    Public BoltL5 As Double
    Public BoltL4 As Double
    Public Boltd2 As Double
    Public Boltd3 As Double
    Public Boltd4 As Double
    Public BoltB As Double
    Public BoltC As Double
    Public BoltA As Double
    Public BoltD As Double
    Public BoltDmax As Double
    Public BoltCM As Double

    '风载计算部分 
    Public WK1 As Double
    Public WindP As Double
    Public WKesai As Double


    '*************地震载荷计算部分
    Public GroundABC As String
    Public SeisDegree As Double
    Public SeisFv00 As Double
    Public alfvmax As Double
    Public Meq As Double
    Public BasicAccelarate As String
    Public DesignGroup As String
    Public ChangDi As String
    Public Zita As Double
    Public INB As Double
    Public MeqHall As Double
    Public LamdaM As Double
    Public FE As Double

    '整个设备的固有周期［将整个系统作为质量-弹簧系统计算时的质量分布］

    '浮动标准设计参数

    Public Ysbot As Double
    Public Phbot As Double
    Public Y1bot As Double
    Public Pvbot As Double
    Public mcbot As Double
    Public Pnbot As Double
    Public Y2bot As Double
    Public Bnbot As Double
    Public Bcbot1 As Double
    Public Bcbot2 As Double
    Public Qbot As Double
    Public Acbot As Double
    Public SiglinkA As Double
    Public AcbotReal As Double
    Public AcbotNeed As Double
    ''' <summary>
    ''' Like the other String fields, these material identifiers hold Nothing until assigned.
    ''' </summary>
    Public MatNameTopID As String
    Public MatNameBaseID As String
    Public MatNameJinID As String
    Public MatNameGaiID As String
    Public MatNameRCID As String

    Public C2Top As Double
    Public ReLTop As Double

    Public Project As String
    Public Designer As String
    Public EquipNum As String
    Public StandardName As String

    Public ALsteel As Double
    Public Rn As Double

    Public harc As Double
    Public Beta As Double
    Public JiaoL1 As Double
    Public JiaoL2 As Double
    Public Jiaot1 As Double
    Public Jiaot2 As Double


    Public Brn As Double
    Public Trn As Double
    Public Delt1nrn As Double
    Public Lsnrn As Double
    Public D1rn As Double
    Public Delt1rn As Double
    Public Lsirn As Double
    Public Dorn As Double
    Public Deltern As Double
    Public Lsrn As Double
    Public a1rn As Double
    Public a2rn As Double
    Public a3rn As Double
    Public arn As Double
    Public I1rn As Double
    Public I2rn As Double
    Public I3rn As Double
    Public Irn As Double
    Public Dsrn As Double
    Public Dbrn As Double
    Public bbrn As Double
    Public hrn As Double
    Public Frn As Double
    Public Fbrn As Double
    Public MmaxJJ As Double
    Public Near As Integer
    Public Hbrn As Double
    Public Hsrn As Double
    Public Deltjinrn As Double
    Public SigRCA As Double
    Public Ejinrn As Double
    Public HalfAngle As Double
    Public Mr1rn As Double
    Public Tr1rn As Double
    Public Sigr1 As Double
    Public Mr2rn As Double
    Public Tr2rn As Double
    Public Sigr2 As Double
    Public Acombin As Double


    '耳座
    Public L2ear As Double
    Public S1ear As Double
    Public MLear As Double
    Public Qear As Double
    Public kear As Double

    '以下为数组的公用声明变量
    '物料所在高度
    Public hw(100) As Double
    '垂直载荷
    Public PvII(100) As Double
    '水平载荷
    Public PhII(100) As Double
    '静压力
    Public PfII(100) As Double
    '每段筒体上的总载量
    Public m(100) As Double
    '每段筒体上的总载量{现用于各段筒截面的静持重}
    Public m1(100) As Double
    Public m2(100) As Double
    Public m0II(100) As Double
    Public m01II(100) As Double
    Public m01IIdown(100) As Double
    Public m02II(100) As Double

    ''' <summary>
    ''' These two have upper bound 10, so only indices 0 to 10 are valid and index 11 raises
    ''' IndexOutOfRangeException. They are also distinct from each other and from mMatbot(100).
    ''' </summary>
    Public mMatIIbot(10) As Double
    Public mMatbotII(10) As Double


    '每段筒体材料的弹性模量
    Public ESteel(100) As Double
    '每段筒体的材料密度
    Public m1steel(100) As Double
    '每段筒体上的附加质量
    Public m1add(100) As Double
    '每段筒体的质量、主体、裙筒的质量
    Public mIIbot(100) As Double
    '每段筒体上的附加质量
    Public MainM1add(100) As Double
    Public SkirtM1add(100) As Double
    '每段筒体的材料密度
    Public MainM1steel(100) As Double
    Public SkirtM1steel(100) As Double
    '每段平台重量
    Public MainMH(100) As Double
    Public SkirtMH(100) As Double
    '每段上
    Public MainPlat(100) As Double
    Public SkirtPlat(100) As Double
    '每节保温质量，不是这个计算公式{此处有问题}
    Public MainHeat(100) As Double
    Public SkirtHeat(100) As Double
    '人孔、管线及操作时的液体质量
    Public MainInM(100) As Double
    Public SkirtInM(100) As Double
    '每段平台重量
    Public MhMass(100) As Double
    '每段上
    Public PlatMass(100) As Double

    '每节保温质量，不是这个计算公式{此处有问题}
    Public HeatMass(100) As Double

    '人孔、管线及操作时的液体质量
    Public InMMass(100) As Double
    '每节筒体的长度
    Public ShellL(100) As Double
    '静压力
    Public Deltn(100) As Double
    Public Delte(100) As Double
    '主体各段的长度
    Public MainL(100) As Double
    '裙座各段的长度
    Public SkirtL(100) As Double
    '筒体各段上的静压力
    Public DeltnMain(100) As Double
    Public DeltnSkirt(100) As Double
    '变量转化期间的
    Public II(100) As Double
    Public Hi(100) As Double
    Public hci(100) As Double
    Public hit(100) As Double
    Public H00it(100) As Double
    Public SigTheta(100) As Double
    Public SigZ1II(100) As Double
    Public SigZ1crII(100) As Double
    ''' <summary>
    ''' SigZ2IIplusFv, SigZ2IIminusFv and SigZ2II are three independent arrays; none is derived from
    ''' the others here.
    ''' </summary>
    Public SigZ2IIplusFv(100) As Double
    Public SigZ2IIminusFv(100) As Double
    Public SigZ3II(100) As Double
    Public SigZ2II(100) As Double
    Public SigZ4II(100) As Double
    Public SigZten(100) As Double
    Public SigZCr(100) As Double
    Public SigZLII(100) As Double
    Public SigMainCr(100) As Double
    Public SigSkirtCr(100) As Double

    '应力校验部分，含膨胀节
    Public A001(100) As Double
    Public HEi(100) As Double
    ''' <summary>
    ''' HtoTop and HtoTopHE have upper bound 200, so an index valid here, such as 150, is out of
    ''' range for HEi or any other (100) array.
    ''' </summary>
    Public HtoTop(200) As Double
    Public HtoTopHE(200) As Double
    Public HEire(100) As Double
    Public Hire(100) As Double
    Public deltnre(100) As Double
    Public HEiall(100) As Double
    Public Hiall(100) As Double
    '圆筒强度
    '底部支座设计参数
    Public DeltnBot(100) As Double
    Public DelteBot(100) As Double
    Public HBot(100) As Double
    Public HLBot(100) As Double
    Public HreverBot(100) As Double
    Public hwBot(100) As Double
    Public DmaxBot(100) As Double
    Public mbotII(100) As Double
    Public hwBotall(100) As Double

    '底部支座设计参数
    Public mSbot(100) As Double
    Public mMatbot(100) As Double
    Public mcaa(100) As Double
    Public AzII(100) As Double
    Public hzcII(100) As Double
    Public Pvaa(100) As Double
    Public Phaa(100) As Double
    Public Pnaa(100) As Double
    Public SigthetaBot(100) As Double
    Public SigZBot(100) As Double
    Public Sigaa(100) As Double
    Public DiS(100) As Double
    Public SigSkirt1(100) As Double
    Public SigSkirt2(100) As Double
    Public SigShh(100) As Double
    '顶部平台设计部分
    Public Zsb(100) As Double
    Public Asb(100) As Double
    Public m0upII(100) As Double
    ''' <summary>
    ''' Slm, Sbm and Sdeltm hold indices 0 to 10 only.
    ''' </summary>
    Public Slm(10) As Double
    Public Sbm(10) As Double
    Public Sdeltm(10) As Double

    '**************载荷计算部分
    '风载计算部分 
    Public WK2i(100) As Double
    Public Wfi(100) As Double
    Public WDei(100) As Double
    Public Wniu(100) As Double
    Public Wfizi(100) As Double
    Public WindForce(100) As Double
    Public MWind(100) As Double
    Public Mmax(100) As Double
    Public mihi15(100) As Double
    Public mihi3(100) As Double
    Public Yitak(100) As Double

    '*************地震载荷计算部分
    Public SeisForce(100) As Double
    Public MSeis(100) As Double
    Public SeisFvII(100) As Double
    Public SeisFvi(100) As Double
    Public mihi(100) As Double
    Public mihimkhk(100) As Double
    Public MeqH(100) As Double

    '*************浮动标准材料列表
    '**************设备材料信息简表
    '***********主要用于报告
    '******************************
    Public EmainN(100) As Double
    Public EskirtN(100) As Double
    Public SigMainAN(100) As Double
    Public SigSkirtAN(100) As Double
    Public RouMainN(100) As Double
    Public RouSkirtN(100) As Double
    Public EBotN(100) As Double
    Public SigBotAN(100) As Double
    Public RouBotN(100) As Double
    Public MatNameMain(100) As String
    Public MatNameSkirt(100) As String
    Public MatNameBot(100) As String

    Public MatNameMainID(100) As String
    Public MatNameSkirtID(100) As String
    Public MatNameBotID(100) As String
    ''' <summary>
    ''' C2MainN, C2SkirtN and C2BotN are independent of the single C2Top value declared above.
    ''' </summary>
    Public C2MainN(100) As Double
    Public C2SkirtN(100) As Double
    Public C2BotN(100) As Double
    Public ReLMainN(100) As Double
    Public ReLSkirtN(100) As Double
    Public ReLBotN(100) As Double


End Module
