' Writes the fixed "calculation principles" chapter of a report into the shared SETTING_DOCUMENT
' writer, as one part of the partial FrmReport form class. A single procedure writes nine numbered
' sections in statement order: load combinations, sliding, overturning, bearing capacity,
' settlement, floating stability, sinking force, internal forces and reinforcement. Most sections
' have a heading, centred formula lines and a "where" list of symbol definitions. Every text and
' coefficient is a literal, so only the chapter number IChapter, read from the form, changes the
' output. The code treats font and alignment as writer settings that stay in force until changed,
' so each block sets them before it writes.
Imports Easy.EsWord
Imports Easy.SectionCalculation
Imports EasyWordProgram

Partial Public Class FrmReport
    Inherits Form

    ''' <summary>
    ''' Reads IChapter and never changes it, so the chapter number has to be set before the call.
    ''' The document comes out in exactly the order of the statements below. Moving a whole block
    ''' between two separator comments moves that section, and the section counter renumbers the
    ''' sections to match.
    ''' </summary>
    Sub WRITESETTING_DOCUMENT_CalculationGist()

        '==============================================================================
        '新建章节
        SETTING_DOCUMENT.NewPage()
        ' ICALCULATE_SECTION is the second level of every heading number. It starts at 1 and is
        ' incremented once before each later section heading, so the sections come out numbered 1
        ' to 9 in the order written. A new block needs its own increment before its heading, or it
        ' will repeat the previous number.
        Dim ICALCULATE_SECTION As Integer = 1
        SETTING_DOCUMENT.SetTextAlign(EsWordTextAlign.Center)
        SETTING_DOCUMENT.SetFont(New Font("宋体", 14, FontStyle.Bold))
        ' Chapter title. With IChapter = 3 the concatenation gives "第3章 计算原理". VB's & turns the
        ' Integer into text with no formatting, so a zero or negative chapter number would be
        ' printed exactly as it is.
        SETTING_DOCUMENT.WriteLine("第" & IChapter & "章 计算原理")
        ' TITLE_No numbers the third-level headings of section 1 only. It is used for two
        ' sub-headings and never again. The reinforcement section keeps its own counter, ISECTION.
        Dim TITLE_No As Integer = 1
        ' Alignment goes back to Left after the centred chapter title. Without this reset, the
        ' headings and body text that follow would stay centred, because the writer keeps the last
        ' alignment it was given.
        SETTING_DOCUMENT.SetTextAlign(EsWordTextAlign.Left)
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Bold))
        ' The section title follows the number with no space or separator. With IChapter = 3 this
        ' writes "3.1作用与作用效应组合".
        SETTING_DOCUMENT.WriteLine(IChapter & "." & ICALCULATE_SECTION & "作用与作用效应组合")
        ' Setting the same alignment and bold font again has no visible effect here. It keeps the
        ' sub-heading correct if the section heading above it is removed or moved.
        SETTING_DOCUMENT.SetTextAlign(EsWordTextAlign.Left)
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Bold))
        ' Third-level heading built from the chapter, the section and TITLE_No. For chapter 3 it
        ' reads "3.1.1设计荷载".
        SETTING_DOCUMENT.WriteLine(IChapter & "." & ICALCULATE_SECTION & "." & TITLE_No & "设计荷载")
        ' Body text uses the same 12 pt size in regular weight. Every heading in this method is 12
        ' pt bold except the chapter title, which is 14 pt bold.
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Regular))
        SETTING_DOCUMENT.WriteLine("  荷载： 主要有自重、土压力（土自重、均载、地震），波浪力，贮仓压力。")
        ' TITLE_No has to advance before the second sub-heading so that it reads 3.1.2 for chapter
        ' 3. Without the increment, both sub-headings would show 3.1.1.
        TITLE_No += 1
        SETTING_DOCUMENT.SetTextAlign(EsWordTextAlign.Left)
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Bold))
        ' Second sub-heading of section 1. It has the same format as the first and ends with a
        ' colon, which is part of the literal.
        SETTING_DOCUMENT.WriteLine(IChapter & "." & ICALCULATE_SECTION & "." & TITLE_No & "作用与作用效应组合:")
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Regular))
        SETTING_DOCUMENT.WriteLine("  作用在围堤上的荷载主要有永久作用、可变作用，其作用效应应按承载能力极限状态和正常使用极限状态进行组合。")


        '==============================================================================

        ICALCULATE_SECTION += 1
        ' Every section opens by forcing Left alignment and the bold heading font, because the
        ' section before may have left the writer centred or in the formula font. The
        ' sliding-stability section becomes number 2 after the increment just above.
        SETTING_DOCUMENT.SetTextAlign(EsWordTextAlign.Left)
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Bold))
        SETTING_DOCUMENT.WriteLine(IChapter & "." & ICALCULATE_SECTION & "抗滑稳定计算")
        ' Formula lines are written in the Cambria Math font and centred. Alignment and font then
        ' return to Left and the body font for the "式中：" list. Leaving out either reset would
        ' centre the list or set its Chinese text in the formula font.
        SETTING_DOCUMENT.SetFont(New Font("Cambria Math", 12, FontStyle.Regular))
        SETTING_DOCUMENT.SetTextAlign(EsWordTextAlign.Center)
        ' The whole sliding inequality is one literal, and the {\sub …} markers inside it are
        ' passed to WriteLine unchanged; this method does not interpret them. Example of the left
        ' side: γ0 = 1.0, γEa = 1.35, Ea = 400 kN and no wave force give 540 kN, so with γd = 1.0
        ' the bracketed resistance must be at least 540 kN.
        SETTING_DOCUMENT.WriteLine("  γ{\sub 0} (γ{\sub Ea}E{\sub a}+γ{\sub p}P{\sub W}) ≤ [(γ{\sub G}G{\sub st}+γ{\sub G}P{\sub sl})f+γ{\sub c}cB+γ{\sub Ep}K{\sub s}E{\sub p}] / γ{\sub d}")
        SETTING_DOCUMENT.SetTextAlign(EsWordTextAlign.Left)
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Regular))
        ' "式中：" opens the symbol list in the regular body font. Every entry below is written as
        ' one line made of several pieces.
        SETTING_DOCUMENT.WriteLine("  式中：")

        ' An entry writes the symbol in Cambria Math, then the dash and explanation in the body
        ' font, and in some entries the symbol and its value again. The Write pieces join on one
        ' line, and WriteLine("") ends the line. Dropping that empty WriteLine would run the next
        ' definition onto the same line.
        SETTING_DOCUMENT.SetFont(New Font("Cambria Math", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("  γ{\sub 0}")
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("——结构重要性系数，")
        SETTING_DOCUMENT.SetFont(New Font("Cambria Math", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("γo")
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Regular))
        ' The value 1.0 is fixed text and is not computed from or compared with any input. A
        ' different coefficient means editing this string.
        SETTING_DOCUMENT.Write("=1.0；")
        SETTING_DOCUMENT.WriteLine("")
        SETTING_DOCUMENT.SetFont(New Font("Cambria Math", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("  γ{\sub d}")
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Regular))
        ' Both γd values, 1.0 without waves and 1.1 with waves, are printed side by side. The
        ' method has no branch on whether wave action applies, so the report never chooses between
        ' them.
        SETTING_DOCUMENT.Write("——结构系数，无波浪作用取1.0，有波浪作用取1.1；")
        SETTING_DOCUMENT.WriteLine("")
        SETTING_DOCUMENT.SetFont(New Font("Cambria Math", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("  γ{\sub G}")
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Regular))
        ' The same γG wording is written again in the overturning list. A change to the text here
        ' usually has to be repeated there for the report to stay consistent.
        SETTING_DOCUMENT.Write("——结构和土体自重产生的摩擦阻力分项系数，取")
        SETTING_DOCUMENT.SetFont(New Font("Cambria Math", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("γG")
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("=1.0；")
        SETTING_DOCUMENT.WriteLine("")
        SETTING_DOCUMENT.SetFont(New Font("Cambria Math", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("  G{\sub st}")
        SETTING_DOCUMENT.SetFont(New Font("Cambria Math", 12, FontStyle.Regular))
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("——桶式基础和上部结构自重标准值，水下部分按浮容重计算(kN)；")
        SETTING_DOCUMENT.WriteLine("")
        SETTING_DOCUMENT.SetFont(New Font("Cambria Math", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("  G")
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("——桶式基础内的土体和上部结构内的填土自重标准值，水下部分按浮容重计算(kN)；")
        SETTING_DOCUMENT.WriteLine("")
        SETTING_DOCUMENT.SetFont(New Font("Cambria Math", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("  f")
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("——底面土体间的摩擦系数，可取土体内摩擦角的正切值；")
        SETTING_DOCUMENT.WriteLine("")
        SETTING_DOCUMENT.SetFont(New Font("Cambria Math", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("  γ{\sub Ep}")
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("——被动土压力的分项系数，取")
        SETTING_DOCUMENT.SetFont(New Font("Cambria Math", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("γ{\sub Ep}")
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("=1.0；")
        SETTING_DOCUMENT.WriteLine("")
        SETTING_DOCUMENT.SetFont(New Font("Cambria Math", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("  γ{\sub Ea}")
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("——主动土压力的分项系数，取")
        SETTING_DOCUMENT.SetFont(New Font("Cambria Math", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("γ{\sub Ea}")
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Regular))
        ' γEa is stated as 1.35, or 1.25 for the transient combination. Both figures appear
        ' together because nothing in this method selects the combination type.
        SETTING_DOCUMENT.Write("=1.35，短暂组合取1.25；")
        SETTING_DOCUMENT.WriteLine("")
        SETTING_DOCUMENT.SetFont(New Font("Cambria Math", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("  E{\sub a}")
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("——桶体前侧的主动土压力标准值，参考重力式结构的计算方法计算(kN)；")
        SETTING_DOCUMENT.WriteLine("")
        SETTING_DOCUMENT.SetFont(New Font("Cambria Math", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("  E{\sub p}")
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write(" ——桶体前侧的被动土压力标准值，参考重力式结构的计算方法计算(kN)；")
        SETTING_DOCUMENT.WriteLine("")
        SETTING_DOCUMENT.SetFont(New Font("Cambria Math", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("  K{\sub s}")
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Regular))
        ' The Ks description is split over two Write calls. Both halves land on the same line
        ' before the closing WriteLine(""), so the text reads as one sentence. The 0.3–1.0 range
        ' is only printed, not enforced.
        SETTING_DOCUMENT.Write("——桶体前侧的被动土压力折减系数，在0.3-1.0之间根据所允许的桶式基础水平位移")
        SETTING_DOCUMENT.Write("情况选取；")
        SETTING_DOCUMENT.WriteLine("")
        SETTING_DOCUMENT.SetFont(New Font("Cambria Math", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("  P{\sub W}")
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("——泥面以上墙体上的水平波浪力标准值(kN)；")
        SETTING_DOCUMENT.WriteLine("")
        SETTING_DOCUMENT.SetFont(New Font("Cambria Math", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("  c")
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("——桶底面土体的粘聚力系数(kN)；")
        SETTING_DOCUMENT.WriteLine("")
        SETTING_DOCUMENT.SetFont(New Font("Cambria Math", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("  B")
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("——桶底面有效积；")
        SETTING_DOCUMENT.WriteLine("")
        SETTING_DOCUMENT.SetFont(New Font("Cambria Math", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("  γ{\sub p}")
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("——波浪水平力分项系数，")
        SETTING_DOCUMENT.SetFont(New Font("Cambria Math", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("γ{\sub P}")
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Regular))
        ' The wave-force factor is 1.3, or 1.2 for the transient combination. The overturning list
        ' repeats these figures, so a change must be made in both places.
        SETTING_DOCUMENT.Write("=1.3，短暂组合取1.2；")
        SETTING_DOCUMENT.WriteLine("")
        SETTING_DOCUMENT.SetFont(New Font("Cambria Math", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("  γ{\sub c}")
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("——粘聚力分项系数，")
        SETTING_DOCUMENT.SetFont(New Font("Cambria Math", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("γ{\sub c}")
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("=1.0；")
        SETTING_DOCUMENT.WriteLine("")

        '==============================================================================

        ICALCULATE_SECTION += 1
        SETTING_DOCUMENT.SetTextAlign(EsWordTextAlign.Left)
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Bold))
        ' Overturning section, number 3. It follows the sliding section: heading, centred moment
        ' inequality, then a symbol list. Several definitions are copied from section 2 word for
        ' word, so an edit there usually has to be mirrored here.
        SETTING_DOCUMENT.WriteLine(IChapter & "." & ICALCULATE_SECTION & "倾覆稳定计算")
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Regular))
        SETTING_DOCUMENT.SetFont(New Font("Cambria Math", 12, FontStyle.Regular))
        SETTING_DOCUMENT.SetTextAlign(EsWordTextAlign.Center)
        ' Moment form of the stability check. Example: γ0 = 1.0, γEa = 1.35, Ma = 1000 kN·m and no
        ' wave moment give a left side of 1350 kN·m. With γd = 1.25 the bracketed resisting
        ' moments must then reach at least 1687.5 kN·m.
        SETTING_DOCUMENT.WriteLine("  γ{\sub 0} (γ{\sub Ea}M{\sub a}+φγ{\sub p}M{\sub PW}) ≤ [(γ{\sub G}M{\sub Gst}+γ{\sub G}M{\sub Gsl})+γ{\sub Ep}K{\sub s}M{\sub Ep}] / γ{\sub d}")
        SETTING_DOCUMENT.SetTextAlign(EsWordTextAlign.Left)
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Regular))
        SETTING_DOCUMENT.WriteLine("  式中：")
        SETTING_DOCUMENT.SetFont(New Font("Cambria Math", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("  γ{\sub 0}")
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("——结构重要性系数，")
        SETTING_DOCUMENT.SetFont(New Font("Cambria Math", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("γo ")
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("=1.0；")
        SETTING_DOCUMENT.WriteLine("")
        SETTING_DOCUMENT.SetFont(New Font("Cambria Math", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("  γ{\sub p}")
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("——波浪水平力分项系数，")
        SETTING_DOCUMENT.SetFont(New Font("Cambria Math", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("γ{\sub p}")
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("=1.3，短暂组合取1.2；")
        SETTING_DOCUMENT.WriteLine("")
        SETTING_DOCUMENT.SetFont(New Font("Cambria Math", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("  γ{\sub d}")
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Regular))
        ' For overturning, γd is 1.25 without waves and 1.35 with waves, which differs from the
        ' 1.0/1.1 printed for sliding. The two lists therefore cannot share one definition without
        ' changing the report.
        SETTING_DOCUMENT.Write("——结构系数，无波浪作用取1.25，有波浪作用取1.35；")
        SETTING_DOCUMENT.WriteLine("")
        SETTING_DOCUMENT.SetFont(New Font("Cambria Math", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("  γ{\sub G}")
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("——结构和土体自重产生的摩擦阻力分项系数，取")
        SETTING_DOCUMENT.SetFont(New Font("Cambria Math", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("γ{\sub G}")
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write(" =1.0；")
        SETTING_DOCUMENT.WriteLine("")
        SETTING_DOCUMENT.SetFont(New Font("Cambria Math", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("  γ{\sub Ep}")
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("——被动土压力的分项系数，取")
        SETTING_DOCUMENT.SetFont(New Font("Cambria Math", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("γ{\sub Ep}")
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("=1.0；")
        SETTING_DOCUMENT.WriteLine("")
        SETTING_DOCUMENT.SetFont(New Font("Cambria Math", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("  γ{\sub Ea}")
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("——主动土压力的分项系数，取")
        SETTING_DOCUMENT.SetFont(New Font("Cambria Math", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("γ{\sub Ea}")
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("=1.35，短暂组合取1.25；")
        SETTING_DOCUMENT.WriteLine("")
        SETTING_DOCUMENT.SetFont(New Font("Cambria Math", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("  M{\sub Gst}")
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("——桶式基础和上部结构自重标准值对桶式基础底转动点的稳定力矩(kN·m)；")
        SETTING_DOCUMENT.WriteLine("")
        SETTING_DOCUMENT.SetFont(New Font("Cambria Math", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("  M{\sub Gsl}")
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Regular))
        ' The moment description is split over two Write calls, like the Ks entry. Both halves sit
        ' on one line before WriteLine("") closes it.
        SETTING_DOCUMENT.Write("——桶式基础内的土体和上部结构内的填土自重标准值对桶式基础底转动点的稳定力")
        SETTING_DOCUMENT.Write("矩(kN·m)；")
        SETTING_DOCUMENT.WriteLine("")
        SETTING_DOCUMENT.SetFont(New Font("Cambria Math", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("  M{\sub Ea}")
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("——桶体前侧的主动土压力标准值对桶式基础底转动点的稳定力矩(kN·m)；")
        SETTING_DOCUMENT.WriteLine("")
        SETTING_DOCUMENT.SetFont(New Font("Cambria Math", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("  M{\sub Ep}")
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("——桶体前侧的被动土压力标准值对桶式基础底转动点的稳定力矩(kN·m)；")
        SETTING_DOCUMENT.WriteLine("")
        SETTING_DOCUMENT.SetFont(New Font("Cambria Math", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("  K{\sub s}")
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("——桶体前侧的被动土压力折减系数，在0.3-1.0之间根据所允许的桶式基础水平位移")
        SETTING_DOCUMENT.Write("情况选取；")
        SETTING_DOCUMENT.WriteLine("")

        '==============================================================================

        ICALCULATE_SECTION += 1
        SETTING_DOCUMENT.SetTextAlign(EsWordTextAlign.Left)
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Bold))
        ' Bearing-capacity section, number 4. It contains one check inequality, then four formula
        ' lines that build the characteristic resultant Fk strip by strip, then the symbol lists
        ' and a closing line with the capacity factor.
        SETTING_DOCUMENT.WriteLine(IChapter & "." & ICALCULATE_SECTION & "地基承载力计算")
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Regular))
        SETTING_DOCUMENT.WriteLine("  根据《水运工程地基设计规范》JTS 147-2017 第5.3.2，地基承载力应按下述极限状态设计表达式验算：")
        SETTING_DOCUMENT.WriteLine("  计算公式：")
        SETTING_DOCUMENT.SetTextAlign(EsWordTextAlign.Center)
        SETTING_DOCUMENT.SetFont(New Font("Cambria Math", 12, FontStyle.Regular))
        ' Check γ0·Vd ≤ Fk/γR, printed as text only; nothing here evaluates it. Example: γ0 = 1.0
        ' and γR = 2.0 with Fk = 600 kN/m allow a design vertical load Vd of up to 300 kN/m.
        SETTING_DOCUMENT.WriteLine("  γ{\sub 0}V{\sub d}≤F{\sub k}/γ{\sub R}")
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Regular))
        SETTING_DOCUMENT.SetTextAlign(EsWordTextAlign.Left)
        SETTING_DOCUMENT.WriteLine("  式中：")
        SETTING_DOCUMENT.SetFont(New Font("Cambria Math", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("  γ{\sub 0}")
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Regular))
        ' All three importance-factor values are printed (1.1, 1.0, 1.0 by safety class). No class
        ' is selected here.
        SETTING_DOCUMENT.Write("——重要性系数，安全等级为一级、二级、三级的建筑物分别取1.1、1.0、1.0；")
        ' In this list the formula font is set before WriteLine(""), not after it. The next symbol
        ' written (Vd) still comes out in Cambria Math, which matches the other lists.
        SETTING_DOCUMENT.SetFont(New Font("Cambria Math", 12, FontStyle.Regular))
        SETTING_DOCUMENT.WriteLine("")
        SETTING_DOCUMENT.Write("  V{\sub d}")
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("——作用于计算面上竖向合力的设计值（kN/m）；")
        SETTING_DOCUMENT.SetFont(New Font("Cambria Math", 12, FontStyle.Regular))
        SETTING_DOCUMENT.WriteLine("")
        SETTING_DOCUMENT.Write("  γ{\sub R}")
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("——抗力分项系数；")
        SETTING_DOCUMENT.SetFont(New Font("Cambria Math", 12, FontStyle.Regular))
        SETTING_DOCUMENT.WriteLine("")
        SETTING_DOCUMENT.Write("  F{\sub k}")
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("——计算面上地基承载力的竖向合力标准值（kN/m）；")
        SETTING_DOCUMENT.WriteLine("")
        SETTING_DOCUMENT.WriteLine("  地基承载力的竖向合力标准值可安下述方法计算：")
        SETTING_DOCUMENT.WriteLine("  计算公式：")
        SETTING_DOCUMENT.SetTextAlign(EsWordTextAlign.Center)
        SETTING_DOCUMENT.SetFont(New Font("Cambria Math", 12, FontStyle.Regular))
        ' Fk = Σ min(Pzj, Pvj)·ΔB takes the smaller of the ultimate stress and the acting stress
        ' in each strip. Example: two strips with ΔB = 1 m and (Pz, Pv) = (200, 150) and (180,
        ' 210) kPa give 150 + 180 = 330 kN/m.
        SETTING_DOCUMENT.WriteLine("  F{\sub k}=Σmin(P{\sub zj},P{\sub vj})ΔB")
        SETTING_DOCUMENT.WriteLine("  P{\sub vj}{\super *}=K{\super *}P{\sub vj}")
        ' K* = Pz/Vd scales the acting stresses into Pvj*. With the two strips above, Pz = (200 +
        ' 180)·1 = 380 kN/m, and Vd = 190 kN/m gives K* = 2.0, so each Pvj is doubled.
        SETTING_DOCUMENT.WriteLine("  K{\super *}=P{\sub z}/V{\sub d}")
        SETTING_DOCUMENT.WriteLine("  P{\sub z}=ΣP{\sub zj}ΔB")
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Regular))
        SETTING_DOCUMENT.SetTextAlign(EsWordTextAlign.Left)
        SETTING_DOCUMENT.WriteLine("  式中：")
        SETTING_DOCUMENT.SetFont(New Font("Cambria Math", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("  F{\sub k}")
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("——地基承载力的竖向合力标准值（kN/m）；")
        SETTING_DOCUMENT.WriteLine("")
        SETTING_DOCUMENT.SetFont(New Font("Cambria Math", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("  P{\sub ZJ}")
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Regular))
        ' The interval [bj-1, bj] is made from five Write calls that switch fonts. The bracketed
        ' symbols use the formula font and the comma and the Chinese text use the body font.
        SETTING_DOCUMENT.Write("——")
        SETTING_DOCUMENT.SetFont(New Font("Cambria Math", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("[b{\sub j-1}")
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write(",")
        SETTING_DOCUMENT.SetFont(New Font("Cambria Math", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("b{\sub j}]")
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("极限承载力竖向应力的平均值（kPa）；")
        SETTING_DOCUMENT.WriteLine("")
        SETTING_DOCUMENT.SetFont(New Font("Cambria Math", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("  ΔB")
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("——小区间宽度（m），")
        SETTING_DOCUMENT.SetFont(New Font("Cambria Math", 12, FontStyle.Regular))
        ' ΔB = Be/M is written in the formula font between body-font pieces. Example: a face width
        ' Be = 12 m split into 24 strips gives ΔB = 0.5 m.
        SETTING_DOCUMENT.Write("ΔB=Be/M")
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write(",")
        SETTING_DOCUMENT.SetFont(New Font("Cambria Math", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("Be")
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("为计算面宽度；")
        SETTING_DOCUMENT.WriteLine("")
        SETTING_DOCUMENT.SetFont(New Font("Cambria Math", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("  P{\sub Vj}")
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("——作用于")
        SETTING_DOCUMENT.SetFont(New Font("Cambria Math", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("[b{\sub j-1}")
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write(",")
        SETTING_DOCUMENT.SetFont(New Font("Cambria Math", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("b{\sub j}]")
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("竖向应力的平均值(kPa)；")
        SETTING_DOCUMENT.WriteLine("")
        SETTING_DOCUMENT.SetFont(New Font("Cambria Math", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("  P{\sub Z}")
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("——计算面上极限载力的竖向合力的标准值(kN/m)；")
        SETTING_DOCUMENT.WriteLine("")
        SETTING_DOCUMENT.SetFont(New Font("Cambria Math", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("  P{\sub d}")
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("——计算面上竖向合力的设计值(kN/m)。")
        SETTING_DOCUMENT.WriteLine("")

        ' This entry joins the formula, "式中：" and the factor γ on a single line through
        ' consecutive Write calls. Elsewhere "式中：" gets a line of its own. The one WriteLine("")
        ' at the end closes the whole line.
        SETTING_DOCUMENT.SetFont(New Font("Cambria Math", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("  γV{\sub d}=F{\sub k}")
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("  式中：")
        SETTING_DOCUMENT.SetFont(New Font("Cambria Math", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("γ")
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Regular))
        ' γ is 1.5 for construction and 2.0 for service. From γVd = Fk, with Fk = 600 kN/m the
        ' allowed Vd is 400 kN/m during construction and 300 kN/m in service.
        SETTING_DOCUMENT.Write("——地基承载力系数，施工期取1.5，使用期取2.0。")
        SETTING_DOCUMENT.WriteLine("")


        '==============================================================================

        ICALCULATE_SECTION += 1
        SETTING_DOCUMENT.SetTextAlign(EsWordTextAlign.Left)
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Bold))
        ' Settlement section, number 5. It has one centred layer-summation formula and a short
        ' symbol list.
        SETTING_DOCUMENT.WriteLine(IChapter & "." & ICALCULATE_SECTION & "地基沉降计算")
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Regular))
        SETTING_DOCUMENT.WriteLine("  依据《水运工程地基设计规范》JTS 147-2017，采用分层总和法，利用土层e～p曲线计算各土层压缩量。计算公式如下：")
        SETTING_DOCUMENT.SetFont(New Font("Cambria Math", 12, FontStyle.Regular))
        SETTING_DOCUMENT.SetTextAlign(EsWordTextAlign.Center)
        ' Layer-summation settlement. Example for one layer: e1 = 0.90, e2 = 0.80 and a thickness
        ' of 200 cm give 0.10·200/1.90 ≈ 10.5 cm, which is then multiplied by the correction
        ' factor.
        SETTING_DOCUMENT.WriteLine("  Sc=MsΣ(e{\sub 1i}-e{\sub 2i})he{\sub i}/(1+e{\sub 1i})")
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Regular))
        SETTING_DOCUMENT.SetTextAlign(EsWordTextAlign.Left)
        SETTING_DOCUMENT.WriteLine("  式中：")
        SETTING_DOCUMENT.SetFont(New Font("Cambria Math", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("  S{\sub d∞}")
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("——最终沉降量（cm）；")
        SETTING_DOCUMENT.WriteLine("")
        SETTING_DOCUMENT.SetFont(New Font("Cambria Math", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("  e{\sub 1i}")
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("——第i土层在平均自重应力作用下的孔隙比；")
        SETTING_DOCUMENT.WriteLine("")
        SETTING_DOCUMENT.SetFont(New Font("Cambria Math", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("  e{\sub 2i}")
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("——第i土层在平均自重应力和平均附加应力作用下的孔隙比；")
        SETTING_DOCUMENT.WriteLine("")
        SETTING_DOCUMENT.SetFont(New Font("Cambria Math", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("  h{\sub i}")
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("——第i层土厚度（cm）；")
        SETTING_DOCUMENT.WriteLine("")
        SETTING_DOCUMENT.SetFont(New Font("Cambria Math", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("  m{\sub S}")
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("——修正系数。")
        SETTING_DOCUMENT.WriteLine("")


        '==============================================================================

        ICALCULATE_SECTION += 1
        SETTING_DOCUMENT.SetTextAlign(EsWordTextAlign.Left)
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Bold))
        ' Floating-stability section, number 6. It has two centred formulas, freeboard and
        ' metacentric height, and one shared symbol list.
        SETTING_DOCUMENT.WriteLine(IChapter & "." & ICALCULATE_SECTION & "浮游稳定计算")
        SETTING_DOCUMENT.SetTextAlign(EsWordTextAlign.Center)
        Dim sDraw3DPath As String = Application.StartupPath

        SETTING_DOCUMENT.SetTextAlign(EsWordTextAlign.Left)
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Regular))
        SETTING_DOCUMENT.WriteLine("  依据《码头结构设计规范》JTS 167-2018 第7.6.13，干舷高度按照下列公式验算：")
        SETTING_DOCUMENT.SetTextAlign(EsWordTextAlign.Center)
        SETTING_DOCUMENT.SetFont(New Font("Cambria Math", 12, FontStyle.Regular))
        ' Freeboard check. Example: tan θ = 0.1, B = 10 m, wave height h = 1.5 m and S = 0.5 m
        ' give 0.5 + 1.0 + 0.5 = 2.0 m of minimum freeboard.
        SETTING_DOCUMENT.WriteLine("F≥tan(θ)B/2+2h/3+S")
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Regular))
        SETTING_DOCUMENT.SetTextAlign(EsWordTextAlign.Left)
        SETTING_DOCUMENT.WriteLine("依据《码头结构设计规范》JTS 167-2018 第7.6.15定倾半径计算公式如下：")
        SETTING_DOCUMENT.SetTextAlign(EsWordTextAlign.Center)
        SETTING_DOCUMENT.SetFont(New Font("Cambria Math", 12, FontStyle.Regular))
        ' m = ρ − a. Example: ρ = 3.2 m and a = 2.5 m give a metacentric height of 0.7 m.
        SETTING_DOCUMENT.WriteLine("m=ρ-a")
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Regular))
        SETTING_DOCUMENT.SetTextAlign(EsWordTextAlign.Left)
        SETTING_DOCUMENT.WriteLine("  式中：")
        SETTING_DOCUMENT.SetFont(New Font("Cambria Math", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("  B")
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("——沉箱在水面处的断面宽度（m）；")
        SETTING_DOCUMENT.WriteLine("")

        SETTING_DOCUMENT.SetFont(New Font("Cambria Math", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("  h")
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("——波浪高度（m）；")
        SETTING_DOCUMENT.WriteLine("")
        ' Each entry in this list ends by setting the formula font, so the symbol Write that
        ' follows the blank source line already uses it. Removing a trailing SetFont would print
        ' the next symbol in the body font.
        SETTING_DOCUMENT.SetFont(New Font("Cambria Math", 12, FontStyle.Regular))

        SETTING_DOCUMENT.Write("  S")
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Regular))
        ' The 0.5–1 m margin for S is only printed. No value is chosen or checked here.
        SETTING_DOCUMENT.Write("——沉箱干舷的富余高度(m)，取0.5-1m；")
        SETTING_DOCUMENT.WriteLine("")
        SETTING_DOCUMENT.SetFont(New Font("Cambria Math", 12, FontStyle.Regular))

        SETTING_DOCUMENT.Write("  ρ")
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("——定倾半径（m）；")
        SETTING_DOCUMENT.WriteLine("")
        SETTING_DOCUMENT.SetFont(New Font("Cambria Math", 12, FontStyle.Regular))

        SETTING_DOCUMENT.Write("  a")
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("——沉箱重心到浮心的距离（m）；")
        SETTING_DOCUMENT.WriteLine("")
        SETTING_DOCUMENT.SetFont(New Font("Cambria Math", 12, FontStyle.Regular))

        SETTING_DOCUMENT.Write("  m")
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("——定倾高度（m）；")
        SETTING_DOCUMENT.WriteLine("")
        SETTING_DOCUMENT.SetFont(New Font("Cambria Math", 12, FontStyle.Regular))

        SETTING_DOCUMENT.Write("  I")
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("——沉箱在水面处的断面对纵向中心轴的惯性矩（m{\super 4}）；")
        SETTING_DOCUMENT.WriteLine("")
        SETTING_DOCUMENT.SetFont(New Font("Cambria Math", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("  i")
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("——第i箱格内压载水的水面对该水面纵向中心轴的惯性矩（m{\super 4}）；")
        SETTING_DOCUMENT.WriteLine("")

        SETTING_DOCUMENT.SetFont(New Font("Cambria Math", 12, FontStyle.Regular))

        SETTING_DOCUMENT.Write("  V")
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("——沉箱的排水量（m{\super 3}）；")
        SETTING_DOCUMENT.WriteLine("")

        '==============================================================================

        ICALCULATE_SECTION += 1
        SETTING_DOCUMENT.SetTextAlign(EsWordTextAlign.Left)
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Bold))
        ' Sinking-force section, number 7. Two centred formulas give the penetration resistance
        ' and the required pressure difference, followed by a symbol list.
        SETTING_DOCUMENT.WriteLine(IChapter & "." & ICALCULATE_SECTION & "结构下沉力计算")

        SETTING_DOCUMENT.SetTextAlign(EsWordTextAlign.Center)
        SETTING_DOCUMENT.SetFont(New Font("Cambria Math", 12, FontStyle.Regular))

        ' Resistance F = u·Σ(qisk·li) + qnpk·Ap. Example: u = 40 m, one layer with qisk = 20 kPa
        ' and li = 5 m, qnpk = 500 kPa and Ap = 2 m² give 40·100 + 1000 = 5000 kN.
        SETTING_DOCUMENT.WriteLine("F{\sub j阻力}= uΣ(q{\sub isk}l{\sub i}) + q{\sub npk}Ap")
        ' The pressure-difference line reuses the resistance symbol text from the line above. Both
        ' literals have to be edited together if that symbol changes.
        SETTING_DOCUMENT.WriteLine("P{\sub j仓内外气压差}≥(F{\sub j阻力}-G{\sub j结构自重}Ap)/A")

        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Regular))
        SETTING_DOCUMENT.SetTextAlign(EsWordTextAlign.Left)
        SETTING_DOCUMENT.WriteLine("  式中：")

        SETTING_DOCUMENT.SetFont(New Font("Cambria Math", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("  F{\sub j}")
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("——隔仓下沉j时刻对应阻力（kN）；")
        SETTING_DOCUMENT.WriteLine("")

        SETTING_DOCUMENT.SetFont(New Font("Cambria Math", 12, FontStyle.Regular))

        SETTING_DOCUMENT.Write("  G{\sub j}")
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("——隔仓下沉j时刻结构自重（kN）；")
        SETTING_DOCUMENT.WriteLine("")

        SETTING_DOCUMENT.SetFont(New Font("Cambria Math", 12, FontStyle.Regular))

        SETTING_DOCUMENT.Write("  l{\sub i}")
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("——隔仓周第i层土的厚度（m）；")
        SETTING_DOCUMENT.WriteLine("")

        SETTING_DOCUMENT.SetFont(New Font("Cambria Math", 12, FontStyle.Regular))

        SETTING_DOCUMENT.Write("  q{\sub isk}")
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("——隔仓端附近第i层土单位面积极限桩侧摩阻力标准值（kPa）；")
        SETTING_DOCUMENT.WriteLine("")

        SETTING_DOCUMENT.SetFont(New Font("Cambria Math", 12, FontStyle.Regular))

        SETTING_DOCUMENT.Write("  q{\sub npk}")
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("——隔仓端附近第i层土单位面积极限桩端阻力标准值（kPa）；")
        SETTING_DOCUMENT.WriteLine("")

        SETTING_DOCUMENT.SetFont(New Font("Cambria Math", 12, FontStyle.Regular))

        SETTING_DOCUMENT.Write("  A{\sub p}")
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("——隔仓壁端截面面积（m{\super 2}）；")
        SETTING_DOCUMENT.WriteLine("")

        SETTING_DOCUMENT.SetFont(New Font("Cambria Math", 12, FontStyle.Regular))

        SETTING_DOCUMENT.Write("  A")
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("——隔仓截面面积（m{\super 2}）；")
        SETTING_DOCUMENT.WriteLine("")

        SETTING_DOCUMENT.SetFont(New Font("Cambria Math", 12, FontStyle.Regular))

        SETTING_DOCUMENT.Write("  u")
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("——隔仓壁内外周长（m）。")
        SETTING_DOCUMENT.WriteLine("")

        '==============================================================================

        ICALCULATE_SECTION += 1
        SETTING_DOCUMENT.SetTextAlign(EsWordTextAlign.Left)
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Bold))
        ' Internal-force section, number 8. It is the only section without a formula or a symbol
        ' list.
        SETTING_DOCUMENT.WriteLine(IChapter & "." & ICALCULATE_SECTION & "内力计算")
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Regular))
        ' One paragraph made from three literals joined with &, continued onto new lines after
        ' each &. It describes four analysis stages in running text, and the stage list is text
        ' only.
        SETTING_DOCUMENT.WriteLine("  结构模型按照三维有限元法计算分析，结构简化为板壳结构，并按照施工阶段和结构边界条件考虑4个阶段分析：" &
                                        "1建造阶段、2、浮游阶段、3施工阶段、4使用阶段，每个阶段中分别考虑所在状态下的荷载工况，并计算该阶段的结构的效应值，" &
                                        "最终得到结构在各个阶段下的结构效应包络值，利用该包络值进行结构的截面承载力设计，在建造阶段对于叠合构件按照叠合构件承载力设计。")

        '==============================================================================

        ICALCULATE_SECTION += 1
        SETTING_DOCUMENT.SetTextAlign(EsWordTextAlign.Left)
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Bold))

        ' Reinforcement section, number 9. It is the only section with its own third-level
        ' counter: slabs, then shell segments, then crack width.
        SETTING_DOCUMENT.WriteLine(IChapter & "." & ICALCULATE_SECTION & "配筋计算")
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Regular))

        ' ISECTION starts at 1 and is incremented before each of the two later sub-headings. It is
        ' independent of TITLE_No, so the two counters never affect each other.
        Dim ISECTION As Integer = 1
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Bold))
        ' For chapter 3 this writes "3.9.1走道板和盖板的配筋计算". No alignment is set because Left is still
        ' in force from the section heading.
        SETTING_DOCUMENT.WriteLine(IChapter & "." & ICALCULATE_SECTION & "." & ISECTION & "走道板和盖板的配筋计算")
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Regular))

        SETTING_DOCUMENT.WriteLine("  正截面受弯承载力计算公式：")
        SETTING_DOCUMENT.SetFont(New Font("Cambria Math", 12, FontStyle.Regular))

        SETTING_DOCUMENT.SetTextAlign(EsWordTextAlign.Center)
        ' Flexure design lines. Example: α1 = 1.0, fc = 14.3 N/mm², b = 1000 mm and x = 30 mm give
        ' a concrete force of 429,000 N. Force balance with fy = 360 N/mm² gives As ≈ 1192 mm².
        ' With h0 = 200 mm, Mu = 429,000·185 ≈ 79.4 kN·m.
        SETTING_DOCUMENT.WriteLine("M{\sub u}=α{\sub 1}f{\sub c}bx(h{\sub 0}-x/2)")
        SETTING_DOCUMENT.WriteLine("α{\sub 1}f{\sub c}bx=f{\sub y}A{\sub s}")
        SETTING_DOCUMENT.WriteLine("x≤σ{\sub b}h{\sub 0}")
        SETTING_DOCUMENT.WriteLine("x≥2a{\super '}")
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Regular))
        SETTING_DOCUMENT.SetTextAlign(EsWordTextAlign.Left)
        SETTING_DOCUMENT.WriteLine("  式中：")
        SETTING_DOCUMENT.SetFont(New Font("Cambria Math", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("  M{\sub u}")
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("——受弯承载力设计值（N·mm）；")
        SETTING_DOCUMENT.WriteLine("")
        SETTING_DOCUMENT.SetFont(New Font("Cambria Math", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("  α{\sub 1}")
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("——系数；")
        SETTING_DOCUMENT.WriteLine("")
        SETTING_DOCUMENT.SetFont(New Font("Cambria Math", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("  f{\sub c}")
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("——混凝土轴心抗压强度设计值；")
        SETTING_DOCUMENT.WriteLine("")
        SETTING_DOCUMENT.SetFont(New Font("Cambria Math", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("  b")
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("——矩形截面的宽度或倒T形截面的腹板宽度（mm）；")
        SETTING_DOCUMENT.WriteLine("")
        SETTING_DOCUMENT.SetFont(New Font("Cambria Math", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("  x")
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("——等效矩形应力图形的混凝土受压区高度（mm）；")
        SETTING_DOCUMENT.WriteLine("")
        SETTING_DOCUMENT.SetFont(New Font("Cambria Math", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("  h{\sub 0}")
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("——截面有效高度（mm）；")
        SETTING_DOCUMENT.WriteLine("")
        SETTING_DOCUMENT.SetFont(New Font("Cambria Math", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("  A{\sub s}")
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("——受拉区区纵向普通钢筋的截面面积（mm{\super 2}）；")
        SETTING_DOCUMENT.WriteLine("")
        SETTING_DOCUMENT.SetFont(New Font("Cambria Math", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("  α{\sub '}")
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("——受压区全部纵向钢筋合力点至截面受压区边缘的距离（mm）；")
        SETTING_DOCUMENT.WriteLine("")
        SETTING_DOCUMENT.SetFont(New Font("Cambria Math", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("  α{\sub s'}")
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("——受压区全部纵向钢筋合力点至截面受压区边缘的距离（mm）；")
        SETTING_DOCUMENT.WriteLine("")
        SETTING_DOCUMENT.SetFont(New Font("Cambria Math", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("  A{\sub p}")
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("——受拉区纵向预应力钢筋的截面面积（mm{\super 2}）；")
        SETTING_DOCUMENT.WriteLine("")
        SETTING_DOCUMENT.SetFont(New Font("Cambria Math", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("  f{\sub y}")
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("——纵向受拉钢筋、纵向受压力钢筋的抗拉强度设计值（N/mm{\super 2}）；")
        SETTING_DOCUMENT.WriteLine("")
        SETTING_DOCUMENT.SetFont(New Font("Cambria Math", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("  ζ{\sub b}")
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("——相对界限受压高度。")
        SETTING_DOCUMENT.WriteLine("")
        ' The second empty WriteLine leaves a blank line between the flexure list and the shear
        ' heading text.
        SETTING_DOCUMENT.WriteLine("")

        SETTING_DOCUMENT.WriteLine("  受剪承载力计算公式：")
        SETTING_DOCUMENT.SetFont(New Font("Cambria Math", 12, FontStyle.Regular))
        SETTING_DOCUMENT.SetTextAlign(EsWordTextAlign.Center)
        SETTING_DOCUMENT.WriteLine("V{\sub u}=1/γ{\sub d}V{\sub cs}")
        ' Shear capacity. Example: βh = 1.0, ft = 1.43 N/mm², b = 1000 mm and h0 = 200 mm give
        ' 200,200 N from the concrete. Two legs of 50.3 mm² (Asv = 100.6 mm²) with fyv = 270 N/mm²
        ' and s = 200 mm add 27,162 N. Vu is Vcs divided by γd.
        SETTING_DOCUMENT.WriteLine("V{\sub cs}=0.7β{\sub h}f{\sub t}b{\sub h0} + f{\sub yv}A{\sub sv}h{\sub 0}/s")
        SETTING_DOCUMENT.WriteLine("V{\sub p}=0.05N{\sub P0}")
        SETTING_DOCUMENT.WriteLine("A{\sub sv}=nA{\sub sv1}")
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Regular))
        SETTING_DOCUMENT.SetTextAlign(EsWordTextAlign.Left)
        SETTING_DOCUMENT.WriteLine("  式中：")
        SETTING_DOCUMENT.SetFont(New Font("Cambria Math", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("  V{\sub u}")
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("——受剪承载力设计值（N/mm）；")
        SETTING_DOCUMENT.WriteLine("")
        SETTING_DOCUMENT.SetFont(New Font("Cambria Math", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("  V{\sub cs}")
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("——构件斜截面上混凝土和箍筋的受剪承载力设计值（N）；")
        SETTING_DOCUMENT.WriteLine("")
        SETTING_DOCUMENT.SetFont(New Font("Cambria Math", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("  V{\sub p}")
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("——由预加力所提高的构件受剪承载力设计值（N）；")
        SETTING_DOCUMENT.WriteLine("")
        SETTING_DOCUMENT.SetFont(New Font("Cambria Math", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("  A{\sub cv}")
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("——配置在同一截面内箍筋各肢的全部截面面积（mm{\super 2}）；")
        SETTING_DOCUMENT.WriteLine("")
        SETTING_DOCUMENT.SetFont(New Font("Cambria Math", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("  A{\sub sv1}")
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("——单肢箍筋的截面面积（mm{\super 2}）；")
        SETTING_DOCUMENT.WriteLine("")
        SETTING_DOCUMENT.SetFont(New Font("Cambria Math", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("  s")
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("——沿构件长度方向的箍筋间距（mm）；")
        SETTING_DOCUMENT.WriteLine("")
        SETTING_DOCUMENT.SetFont(New Font("Cambria Math", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("  f{\sub yv}")
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("——箍筋抗拉强度设计值（N/mm{\super 2}）；")
        SETTING_DOCUMENT.WriteLine("")
        SETTING_DOCUMENT.SetFont(New Font("Cambria Math", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("  N{\sub p0}")
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("——计算截面上混凝土法向预应力等于零时的纵向预应力钢筋及非预应力钢筋的合力（N）；")
        SETTING_DOCUMENT.WriteLine("")
        SETTING_DOCUMENT.SetFont(New Font("Cambria Math", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("  λ")
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("——计算截面剪跨比，可取λ=α/h{\sub 0}，α为集中荷载作用点至支座或节点边缘的距离；λ>1.5时取1.5，λ>3时取3；集中荷载作用点至支座之间的箍筋，应均匀配置；")
        SETTING_DOCUMENT.WriteLine("")

        SETTING_DOCUMENT.SetFont(New Font("Cambria Math", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("  f{\sub t}")
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("——混凝土轴心抗压强度设计值(N/mm{\sub 2})；")
        SETTING_DOCUMENT.WriteLine("")

        SETTING_DOCUMENT.SetFont(New Font("Cambria Math", 12, FontStyle.Regular))

        SETTING_DOCUMENT.Write("  b")
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("——矩形截面宽度或倒T形截面的腹板宽度(mm)；")
        SETTING_DOCUMENT.WriteLine("")
        SETTING_DOCUMENT.SetFont(New Font("Cambria Math", 12, FontStyle.Regular))

        SETTING_DOCUMENT.Write("  h{\sub 0}")
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("——截面有效高度(mm)；")
        SETTING_DOCUMENT.WriteLine("")

        SETTING_DOCUMENT.SetFont(New Font("Cambria Math", 12, FontStyle.Regular))

        SETTING_DOCUMENT.Write("  β{\sub h}")
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("——截面高度影响系数；")
        SETTING_DOCUMENT.WriteLine("")


        SETTING_DOCUMENT.SetFont(New Font("Cambria Math", 12, FontStyle.Regular))

        SETTING_DOCUMENT.Write("  λ{\sub d}")
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Regular))
        ' γd is printed as a fixed 1.1 for shear, separate from the γd values in the stability
        ' sections.
        SETTING_DOCUMENT.Write("——结构系数，取1.1。")
        SETTING_DOCUMENT.WriteLine("")

        ' Moves to the shell-segment sub-heading. ISECTION goes from 1 to 2 here and to 3 at the
        ' crack-width heading. The heading relies on the Left alignment restored before the shear
        ' list.
        ISECTION += 1
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Bold))
        SETTING_DOCUMENT.WriteLine(IChapter & "." & ICALCULATE_SECTION & "." & ISECTION & "上桶和下桶柱壳段配筋计算")
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Regular))
        SETTING_DOCUMENT.WriteLine("  沿周边均匀配置纵向钢筋的圆形截面偏心受压构件，其正截面受压承载力可按下式计算：")
        SETTING_DOCUMENT.SetFont(New Font("Cambria Math", 12, FontStyle.Regular))
        SETTING_DOCUMENT.SetTextAlign(EsWordTextAlign.Center)
        SETTING_DOCUMENT.WriteLine("N{\sub u}=α{\sub 1}f{\sub c}bx-σ{\sub s}A{\sub s}")
        SETTING_DOCUMENT.WriteLine("N{\sub u}e=α{\sub 1}f{\sub c}bx(h{\sub 0}-x/2)")
        ' Eccentricity chain e = η·ei + h/2 − a with ei = e0 + ea. Example: e0 = 300 mm and ea =
        ' 20 mm give ei = 320 mm. With η = 1.1, h = 600 mm and a = 40 mm, e = 352 + 300 − 40 = 612
        ' mm.
        SETTING_DOCUMENT.WriteLine("e=ηe{\sub i}+h/2-a")
        SETTING_DOCUMENT.WriteLine("e{\sub i}=e{\sub 0}+e{\sub a}")

        SETTING_DOCUMENT.WriteLine("ζ{\sub b}=β{\sub 1}/(1+f{\sub y}/(E+ε{\sub cu}))")
        SETTING_DOCUMENT.WriteLine("σ{\sub si}=E{\sub s}ε{\sub cu}(β{\sub 1}h{\sub 0i}/x-1)")
        SETTING_DOCUMENT.WriteLine("σ{\sub pi}=E{\sub s}ε{\sub cu}(β{\sub 1}h{\sub 0i}/x-1)+σ{\sub p0i}")
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Regular))
        SETTING_DOCUMENT.SetTextAlign(EsWordTextAlign.Left)
        ' The large/small eccentricity rule is stated as text only. For example, with ξb = 0.518 a
        ' computed ξ = 0.40 would be the large case, using σs = fy. This paragraph is in the body
        ' font, with the subscript markers left inside the literal.
        SETTING_DOCUMENT.WriteLine("  当ξ≤ξb时为大偏压受压构建，取σ{\sub s}=f{\sub y}和σ{\sub p}=f{\sub py}，当ξ>ξb时为小偏心受压构件")
        SETTING_DOCUMENT.WriteLine("  式中：")
        SETTING_DOCUMENT.SetFont(New Font("Cambria Math", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("  A{\sub s}")
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("——全部纵向钢筋的截面积(mm{\super 2})；")
        SETTING_DOCUMENT.WriteLine("")
        SETTING_DOCUMENT.SetFont(New Font("Cambria Math", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("  f{\sub c}")
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("——混凝土轴心抗压强度设计值(N/mm{\super 2})；")
        SETTING_DOCUMENT.WriteLine("")
        SETTING_DOCUMENT.SetFont(New Font("Cambria Math", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("  f{\sub y}")
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("——纵向普通钢筋抗拉强度设计值(N/mm{\super 2})；")
        SETTING_DOCUMENT.WriteLine("")
        SETTING_DOCUMENT.SetFont(New Font("Cambria Math", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("  η")
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("——偏心受压构件考虑二阶弯矩影响的轴向压力偏心距增大系数；")
        SETTING_DOCUMENT.WriteLine("")
        SETTING_DOCUMENT.SetFont(New Font("Cambria Math", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("  e{\sub 0}")
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("——轴向力对截面重心的偏心距(mm)；")
        SETTING_DOCUMENT.WriteLine("")
        SETTING_DOCUMENT.SetFont(New Font("Cambria Math", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("  e{\sub a}")
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("——附加偏心距(mm)，按第5.3.3条确定；")
        SETTING_DOCUMENT.WriteLine("")
        SETTING_DOCUMENT.SetFont(New Font("Cambria Math", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("  a")
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("——对应于受压区混凝土截面面积的圆心角（rad）与2π的比值；")
        SETTING_DOCUMENT.WriteLine("")
        SETTING_DOCUMENT.SetFont(New Font("Cambria Math", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("  a{\sub t}")
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("——纵向受拉钢筋截面面积与全部纵向钢筋截面面积的比值，当a>0.625时，取a{\sub t}=0；")
        SETTING_DOCUMENT.WriteLine("")
        ' The note ends the shell-segment block. Its limits (at least six bars, spacing of 300 mm
        ' or less) are printed and are not checked in this method.
        SETTING_DOCUMENT.WriteLine("  注：本条适用于截面内纵向钢筋数量不少于6根，且钢筋间距不大于300mm的情况。")

        ISECTION += 1
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Bold))
        ' Crack-width sub-heading. No SetTextAlign comes before it, so it depends on the Left
        ' alignment set before the shell-segment list. A centred block inserted above it would
        ' centre this heading too.
        SETTING_DOCUMENT.WriteLine(IChapter & "." & ICALCULATE_SECTION & "." & ISECTION & "裂缝宽度验算")
        SETTING_DOCUMENT.SetFont(New Font("Cambria Math", 12, FontStyle.Regular))
        SETTING_DOCUMENT.SetTextAlign(EsWordTextAlign.Center)
        ' Maximum crack width. Example: α1 = 1.0, α2 = 1.0, α3 = 1.5, σs = 200 MPa, Es = 200,000
        ' MPa, c = 50 mm, d = 20 mm and ρte = 0.02 give 1.5·0.001·70/0.322 ≈ 0.33 mm.
        SETTING_DOCUMENT.WriteLine("W{\sub max}=α{\sub 1}α{\sub 2}α{\sub 3}σ{\sub s}/E{\sub s}(c+d)/(0.30+1.1ρ{\sub te})")

        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Regular))
        SETTING_DOCUMENT.SetTextAlign(EsWordTextAlign.Left)
        SETTING_DOCUMENT.WriteLine("  式中：")
        SETTING_DOCUMENT.SetFont(New Font("Cambria Math", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("  W{\sub max}")
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("——最大裂缝宽度（mm）；")
        SETTING_DOCUMENT.WriteLine("")
        SETTING_DOCUMENT.SetFont(New Font("Cambria Math", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("  α{\sub 1}")
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Regular))
        ' α1 has one value per load type (1.0, 0.95, 1.1, 1.2). The report lists all four because
        ' the method picks none.
        SETTING_DOCUMENT.Write("——构件受力特征系数，受弯时取1.0，大偏心受压时取0.95，偏心受拉时取1.1，轴心受拉时取1.2；")
        SETTING_DOCUMENT.WriteLine("")

        SETTING_DOCUMENT.SetFont(New Font("Cambria Math", 12, FontStyle.Regular))

        SETTING_DOCUMENT.Write("  α{\sub 2}")
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("——钢筋表面形状的影响系数，光面钢筋取1.4，变形钢筋取1.0；")
        SETTING_DOCUMENT.WriteLine("")
        SETTING_DOCUMENT.SetFont(New Font("Cambria Math", 12, FontStyle.Regular))

        SETTING_DOCUMENT.Write("  α{\sub 3}")
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("——考虑作用的准永久组合或重复荷载的影响系数，取1.5；")
        SETTING_DOCUMENT.WriteLine("")


        SETTING_DOCUMENT.SetFont(New Font("Cambria Math", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("  σ{\sub s}")
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("——钢筋混凝土构件纵向受拉钢筋应力(MPa)；")
        SETTING_DOCUMENT.WriteLine("")

        SETTING_DOCUMENT.SetFont(New Font("Cambria Math", 12, FontStyle.Regular))

        SETTING_DOCUMENT.Write("  d")
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("——钢筋直径(mm{\super 2})，当采用不同直径时，取其加权平均的换算直径（mm）；")
        SETTING_DOCUMENT.WriteLine("")
        SETTING_DOCUMENT.SetFont(New Font("Cambria Math", 12, FontStyle.Regular))


        SETTING_DOCUMENT.Write("  ρ{\sub te}")
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("——纵向受拉钢筋的有效配筋率；")
        SETTING_DOCUMENT.WriteLine("")


        SETTING_DOCUMENT.SetFont(New Font("Cambria Math", 12, FontStyle.Regular))
        ' Last entry in the chapter. After the final WriteLine("") the writer is left in the 12 pt
        ' regular body font with Left alignment, and whatever is written next starts from that
        ' state.
        SETTING_DOCUMENT.Write("  A{\sub s}")
        SETTING_DOCUMENT.SetFont(New Font("宋体", 12, FontStyle.Regular))
        SETTING_DOCUMENT.Write("——纵向受拉钢筋的截面面积（mm{\super 2}）；")
        SETTING_DOCUMENT.WriteLine("")


    End Sub

End Class
