Module ModuleVariable
    Public Pi As Double = Math.PI
    ''' <summary>
    ''' This is g in m/s². Mmat is in kg, so mass times gravity gives weight in N.
    ''' </summary>
    Public gravity As Double = 9.81

#Region "筒体 变量定义"
    Public D1 As Double 'Hf//塔体内径
    Public th As Double '45//迎风面与背风面塔体外径夹角
    Public Hhead As Double  '40;//塔体封头和裙座筒体总高度


    Public H1 As Double  'h1
    Public H2 As Double  'h2
    Public D2 As Double ' d2; 
    Public D3 As Double ' d3//裙座筒体内径

    Public WchiHead As Double 'Wji//封头容器内充介质的单位体积质量(kg/m3)
    Public NchiHead As Double 'Nji//封头容器内充介质的单位面积质量(kg/m2)

    Public D4 As Double ' d4 //筒体内径
    Public D5 As Double ' d5
    Public D6 As Double ' d6
    Public D7 As Double ' d7
    Public D8 As Double ' d8
    Public D9 As Double ' d9
    Public D10 As Double ' d10


    Public H3 As Double ' H3
    Public H4 As Double ' H4
    Public H5 As Double ' H5
    Public H6 As Double ' H6
    Public H7 As Double ' H7 ; //从Fcyl开始排序，自上到下第四个塔体或裙座筒体高度

    Public Hshell As Double 'H0 //裙座地面以上以上塔体总高度

    Public T3 As Double  '// T3//塔体、裙座第一段名义厚度
    Public T4 As Double ' T4//塔体、裙座第二段名义厚度
    Public T5 As Double ' T5//塔体、裙座第三段名义厚度

    Public WchiShell As Double 'Wj//单位体积容器内充介质质量
    Public NchiShell As Double ' Nj//单位面积容器内充介质质量

#End Region

#Region "圆筒 输入 标准常量定义"
    Public Pd As Double ' Pd//圆筒体设计压力
    Public PT As Double ' PT//圆筒体实验压力
    Public Temp As Double ' Temp//圆筒体设计温度




    Public SmAllowHead As Double '//19#//封头  I  类应力强度限制,单位MPa
    Public EtHead As Double '//18.6#//封头材料在设计温度下的弹性模量，MPa
    Public SmAllowShell As Double ' //21#//圆筒 --- I类应力强度限制,单位MPa
    Public EtShell As Double '//18.6#//圆筒材料在设计温度下的弹性模量，MPa
    Public y As Double ' 0
    Public m As Double ' 1
#End Region


    ''' <summary>
    ''' The setting is read as 0 for calculation and 1 for checking, so any other value falls
    ''' outside both cases.
    ''' </summary>
    Public Kload As Double '// 计算时为0，校核时为1
    Public KloadTest As Double '载荷利用系数Kload，用于 第一阶段载荷下的计算

#Region "输入 其他计算的变量定义"
    '有限元部分变量定义
    Public PmAllowHead As Double ' //0#//基于EN13445-3 Annex C工况下的筒体封头或壳体一次总体薄膜应力强度限制Pm ,单位MPa
    Public PmPbAllowHead As Double ' //0#//基于EN13445-3 Annex C工况下的封头或壳体一次应力强度限制Pm+Pb ,单位MPa
    Public PmAllowHeadT As Double ' //0#//基于EN13445-3 Annex J工况下的筒体封头或壳体一次总体薄膜应力强度限制Pm ,单位MPa
    Public PmPbAllowHeadT As Double ' //0#//基于EN13445-3 Annex J工况下的封头或壳体一次应力强度限制Pm+Pb ,单位MPa

    Public PmAllowShell As Double ' //0#//基于EN13445-3 Annex C工况下的筒体封头或壳体一次总体薄膜应力强度限制Pm ,单位MPa
    Public PmPbAllowShell As Double ' //0#//基于EN13445-3 Annex C工况下的封头或壳体一次应力强度限制Pm+Pb ,单位MPa
    Public PmAllowShellT As Double ' //0#//基于EN13445-3 Annex J工况下的筒体封头或壳体一次总体薄膜应力强度限制Pm ,单位MPa
    Public PmPbAllowShellT As Double ' //0#//基于EN13445-3 Annex J工况下的封头或壳体一次应力强度限制Pm+Pb ,单位MPa

    Public KStyle As Integer
    Public AnsysJobFile As String '生成ansys文件的起始路径

#End Region

#Region "接管 变量定义"
    Public dnB As Double '接管公称直径，在基本计算完毕后，用户使用接管结果
    Public dnS As Double '即d4，用以纠正最后错误的简体厚度。在基本计算完毕后，用户使用接管结果
    Public angcone As Double '即alpha，用以纠正最后错误的简体厚度，在基本计算完毕后，用户使用接管结果。
    Public hztube As Double '即h4，用以纠正最后错误的简体厚度。在基本计算完毕后，用户使用接管结果

    Public Tshshang As Double '//接管颈部厚度(mm) 
    Public Tshxia As Double '//接管颈部厚度(mm)
    Public Tshcone As Double '锥头形式下侧壁厚
    Public Hshang As Double  '//上部裙座高度，从支撑处开始计算\\
    Public Hxia As Double '//下部裙座高度，从支撑处开始计算\\

#End Region

#Region "临界 定义 标准矩形截面长孔"
    Public KPcr As Double '长宽比因子； 建议l/b=8.0时，取1.2，因此截面设置为l=240mm，b=30mm。
    Public PcrL As Double '参照矩形截面的整体坦率临界压力，MPa
    Public Nb As Double '压杆数量
    Public PcrAllow As Double ' 单肢的容许轴向压力

    Public Pcr1 As Double '单段的临界失稳压力，前面4个用于小波动区
    Public Pcr2 As Double '单段的临界失稳压力
    Public PcrNonL As Double '封头临界压力，单位MPa
    Public PcrNonL1 As Double '钢管群定义的临界压力，非线性屈曲，后面2个用于大波动区 大于0.5MPa,无中间筋板的则取
    Public PcrNonL2 As Double '钢管群反定义的临界压力，非线性屈曲。同上
    Public Nb2 As Double '压杆数量
    Public PcrAllowNon As Double ' 单肢的容许轴向压力

    Public Dn As Double ' //外径
    Public hs As Double  '//上部裙座高度，从支撑处开始计算
    Public hx As Double  '//下部裙座高度，从支撑处开始计算
    Public Htotal As Double ' //总高度

    Public dto As Double ' //支管外径，dto
    Public dti As Double ' //支管内径，dti

    Public theta As Double '//theta
    Public Ltube As Double ' //l  //斜撑一个的长度

    Public Hsh As Double '//上部裙座高度，从支撑处开始计算
    Public Xoff As Double ' //中间偏置
    Public Nmainarc As Integer '// 主弧的个数 k

#End Region

    Public Eshell As Double ' //筒体弹性模量
    Public roushell As Double ' //筒体单位体积密度
    Public Etube As Double '接管弹性模量
    Public routube As Double '接管单位体积密度

    Public Tshell As Double ' //筒体设计温度
    Public Ttube As Double ' //接管设计温度
    Public Pout As Double '计算压力

    Public Tdesign As Double '初步设计温度

    Public MatShell As String '筒体钢种
    Public MatTube As String  '接管钢种
    Public str1 As String ' 自动搜索 开孔补强部分
    Public str2 As String '自动搜索 开孔补强部分
    Public str3 As String ' 自动搜索 开孔补强部分
    Public str4 As String '自动搜索 开孔补强部分

    Public Volu_QG As Double '//塔体封头筒体的容积
    Public QG_SR As Double '//球罐内半径Ri(mm)
    Public QG_T As Double '//球壳厚度δnb(mm)
    Public QG_P As Double '//球罐计算压力(MPa)
    Public Dt As Double '//凸缘接管外径φ(mm)
    Public delt As Double '//凸缘接管壁厚δnt(mm)
    Public R10 As Double '//内过渡圆角R1(mm)
    Public R20 As Double '//外过渡圆角R2(mm)
    Public Volu As Double '//塔体总容积
    Public Volu_shang As Double '上部裙座容积
    Public Mmat As Double '//整台塔体总质量（按kg计）
    Public FZmat As Double '整台塔体总载荷
    Public Kgeqv As Double '等效系数
    Public alfmax As Double '水平地震影响系数最大值
    Public alf As Double '水平地震影响系数
    Public Cai As Double 'ai阻尼调整系数
    Public Tg As Double '场地特征周期（s）
    Public nall As Integer
    ''' <summary>
    ''' A public module-level i is visible everywhere in the namespace. A procedure that declares
    ''' its own i shadows it, and one that does not will share this one.
    ''' </summary>
    Public i As Integer


#Region "变量声明"
    Public FlagCheckResults As Boolean = True '散表1~2

    ''' <summary>
    ''' Each per-section array has 101 slots, indices 0 to 100. A tower split into more sections
    ''' would run past the end. All these arrays are indexed by the same section number, so they
    ''' must stay the same size.
    ''' </summary>
    Public kg(100) As Double '//用于考虑脉动增大系数kg，根据风力影响系数的不同，其值在1，15~2，0之间取值 
    Public WindPres(100) As Double '//垂直于容器轴向的均布风载荷，pai N/mm2
    Public Hi(100) As Double '//塔体区段底部高度，hj，hj-1，mm
    Public hci(100) As Double '//塔体第i区段中心线处的高度，mm
    Public hit(100) As Double '//塔体第i计算段长度,mm
    Public H00it(100) As Double '//塔体第i段重心到地面的距离，mm
    ''' <summary>
    ''' Lengths throughout these arrays are in mm, so moments of inertia are in mm4 and deflections
    ''' in mm.
    ''' </summary>
    Public II(100) As Double '//塔体第i段面积惯性矩  I2i-1,I2it,mm4
    Public Yitak(100) As Double '//塔体第i段的变形，相对塔体自由端Yi，k mm
#End Region
End Module
