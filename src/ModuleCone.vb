Imports Microsoft.Office.Interop

''' <summary>
''' Builds the solver model command text written to Model.mac.
''' </summary>
Module ModuleCone
    ''' <summary>
    ''' Returns CRLF-terminated command lines; names such as dnb, dns, Hxia and Tshshang match those
    ''' in Para.dat, since the command names are case-insensitive.
    ''' </summary>
    Function Conemac() As String
        ' S1 collects the whole macro as one string. Every command ends with ChrW(13) & ChrW(10),
        ' so the solver reads exactly one command per line, and any added command must keep that
        ' terminator.
        Dim S1 As String
        ' FINISH and /CLEAR reset the solver database so nothing from an earlier model remains.
        S1 = "FINISH" & ChrW(13) & ChrW(10)
        S1 = S1 & "/CLEAR" & ChrW(13) & ChrW(10)
        S1 = S1 & "/FILENAME,model" & ChrW(13) & ChrW(10)
        S1 = S1 & "/VERIFY,PROPLOT" & ChrW(13) & ChrW(10)
        S1 = S1 & "/TITLE,2006朱少波 锥壳接管大开孔模型" & ChrW(13) & ChrW(10)
        S1 = S1 & "/PREP7" & ChrW(13) & ChrW(10)
        ' Points at the Para.dat written by Button2 into the same folder.
        S1 = S1 & "*ULIB,PARA.dat,MACLIB" & ChrW(13) & ChrW(10)
        '************************实常数
        S1 = S1 & "RMORE,Eshell,,,,,,"
        ' The RMORE command and its line ending are appended separately. Eshell and Etube are not
        ' assigned anywhere in this text, so they must already exist when the macro runs.
        S1 = S1 & ChrW(13) & ChrW(10)
        S1 = S1 & "RMORE,Etube,,,,,,"
        S1 = S1 & ChrW(13) & ChrW(10)
        '************************壳体部分*************************************
        S1 = S1 & "et, 1, SHELL181 ! (1,壳体)" & ChrW(13) & ChrW(10)
        ' These KEYOPT lines refer to element type 1, so they must come after the et line that
        ' creates it.
        S1 = S1 & "KEYOPT,1,2,2" & ChrW(13) & ChrW(10)      '22 投影节点表面信息
        S1 = S1 & "KEYOPT,1,7,2" & ChrW(13) & ChrW(10)      '2 单元下输出六个点的信息(内、外、中)
        S1 = S1 & "KEYOPT,1,9,0" & ChrW(13) & ChrW(10)      '薄膜和弯曲求解方法(较精确)
        '---------Define Angle & Hori_N
        S1 = S1 & "*afun,deg" & ChrW(13) & ChrW(10)
        ' Under *afun,deg, atan returns degrees. For example, dnb=200, dns=100 and Hxia=50 give
        ' (100)/2/50=1, so se1=45.
        S1 = S1 & "se1=atan((dnb-dns)/2/Hxia)" & ChrW(13) & ChrW(10)
        ' Overrides the Hshang value from Para.dat; every later expression uses this new value.
        S1 = S1 & "Hshang=Hztube-Hxia-Hshang" & ChrW(13) & ChrW(10)
        ' se2 reads Hshang after the override above, so moving this line earlier would change
        ' every angle derived from it.
        S1 = S1 & "se2=atan((Tshcone/Hshang+(dnb-dns)/2/Hxia)/2)" & ChrW(13) & ChrW(10)
        ' The expression converts se2 from degrees by hand (se2*pi/180). In RAD mode, Asin then
        ' returns se3 in radians, and se4 and se5 follow the same pattern.
        S1 = S1 & "*AFUN,RAD" & ChrW(13) & ChrW(10)
        S1 = S1 & "se3=Asin(dns/2/(dns/2+Tshshang)*sin(pi/2+se2*pi/180))" & ChrW(13) & ChrW(10)
        S1 = S1 & "*AFUN,DEG" & ChrW(13) & ChrW(10)
        S1 = S1 & "*AFUN,RAD" & ChrW(13) & ChrW(10)
        S1 = S1 & "se4=Acos(dns/2/sin(pi/2+se2*pi/180)/(roundi+Tshshang)*sin(pi-se2*pi/180-se3))" & ChrW(13) & ChrW(10)
        S1 = S1 & "*AFUN,DEG" & ChrW(13) & ChrW(10)
        ' se4 is in radians, so radius (dns/2+Tshshang) times se4 gives an arc length. No
        ' trigonometric call appears here, so the DEG mode does not affect this line.
        S1 = S1 & "vhorizon=(dns/2+Tshshang)*se4" & ChrW(13) & ChrW(10)
        S1 = S1 & "*AFUN,RAD" & ChrW(13) & ChrW(10)
        S1 = S1 & "se5=Asin((dns/2/sin(pi/2+se2*pi/180)*sin(pi/2-se2*pi/180)+Tshshang/cos(se2*pi/180))/(dns/2/(dns/2+Tshshang)/sin(pi/2+se2*pi/180)*(dns/2/sin(pi/2+se2*pi/180)*sin(pi/2-se2*pi/180)+Tshshang/cos(se2*pi/180))))" & ChrW(13) & ChrW(10)
        S1 = S1 & "*AFUN,DEG" & ChrW(13) & ChrW(10)
        ' This line runs in DEG mode, so sin(90+se2) takes degrees directly, while se5 (in
        ' radians) is converted with *180/pi.
        S1 = S1 & "vvertical=(dns/2/(dns/2+Tshshang)/sin(90+se2)*(dns/2/sin(90+se2)*sin(90-se2)+Tshshang/cos(se2)))*sin(se5*180/pi)" & ChrW(13) & ChrW(10)
        ' The mode is left at RAD, so every sin and cos in the keypoint loops below takes radians.
        S1 = S1 & "*AFUN,RAD" & ChrW(13) & ChrW(10) & ChrW(13) & ChrW(10)
        '======Create Keypts
        ' Keypts for Main Arc L5
        S1 = S1 & "TDEN=2*pi*dns/2/nmainarc" & ChrW(13) & ChrW(10)
        ' w1, w2 and w3 are lengths that are divided by TDEN below, giving per-band division
        ' counts Nb1 to Nb3.
        S1 = S1 & "w1=0.75 *Hshang+ Tshshang/2 " & ChrW(13) & ChrW(10)
        S1 = S1 & "w2=0.25 *Hshang+ Tshshang/2" & ChrW(13) & ChrW(10)
        S1 = S1 & "w3=Tshshang/2" & ChrW(13) & ChrW(10)
        ' int(x+0.5) rounds to the nearest whole division count: 2.6 becomes 3.
        S1 = S1 & "Nb1=int(w1/tden+0.5)" & ChrW(13) & ChrW(10)
        S1 = S1 & "Nb2=int(w2/tden+0.5)" & ChrW(13) & ChrW(10)
        S1 = S1 & "Nb3=int(w3/tden+0.5)" & ChrW(13) & ChrW(10)
        S1 = S1 & "finea=vhorizon" & ChrW(13) & ChrW(10)
        ' Fixed at 16 rows and looped 1..16 literally, matching Nmainarc set to 16 in FrmCone.
        S1 = S1 & "*dim,kpcircle1,array,16,8" & ChrW(13) & ChrW(10)
        S1 = S1 & "*do,i,1,16," & ChrW(13) & ChrW(10)
        ' Columns 1 to 3 hold x, y and z of row i's starting keypoint. The angle argument for i=1
        ' is just -finea.
        S1 = S1 & "kpcircle1(i,1)=(dns/2-Tshshang)*sin(vhorizon/(dns/2)*(i-1)-finea)" & ChrW(13) & ChrW(10)
        S1 = S1 & "kpcircle1(i,2)=-(dns/2-Tshshang)*cos(vhorizon/(dns/2)*(i-1)-finea)-hxia" & ChrW(13) & ChrW(10)
        S1 = S1 & "kpcircle1(i,3)=1.25*(Hshang-Tshshang)+Tshcone+TVSHCOUT+Hxia+2*Tshxia" & ChrW(13) & ChrW(10)
        ' K with an empty number takes the next free keypoint number. Keypoints are therefore
        ' numbered in creation order, which the index arithmetic in the later loops depends on.
        S1 = S1 & "K,,kpcircle1(i,1),kpcircle1(i,2),kpcircle1(i,3)" & ChrW(13) & ChrW(10)
        S1 = S1 & "*do,j,1,Nb1-1,1" & ChrW(13) & ChrW(10)
        S1 = S1 & "x1=sin(se3-(se3+se4)*j/Nb1)*(dns/2+Tshshang)*cos(vhorizon/(dns/2)*(i-1)-finea)" & ChrW(13) & ChrW(10)
        S1 = S1 & "y1=kpcircle1(i,2)-sin(se3-(se3+se4)*j/Nb1)*(dns/2+Tshshang)*sin(vhorizon/(dns/2)*(i-1)-finea)" & ChrW(13) & ChrW(10)
        S1 = S1 & "z1=-(cos(se3-(se3+se4)*j/Nb1)-sin(se3-(se3+se4)*j/Nb1)*cos(vhorizon/(dns/2)*(i-1)-finea))*(dns/2+Tshshang)+1.25*(Hshang-Tshshang)+Tshcone+TVSHCOUT+Hxia+2*Tshxia" & ChrW(13) & ChrW(10)
        S1 = S1 & "K,,x1,y1,z1" & ChrW(13) & ChrW(10)
        S1 = S1 & "*enddo" & ChrW(13) & ChrW(10)
        ' This closing keypoint of row i reuses the z value in kpcircle1(i,3), so it lies at the
        ' same height as the row's first keypoint.
        S1 = S1 & "K,,(dns/2+Tshshang)*cos(se3+se4)*cos(vhorizon/(dns/2)*(i-1)-finea),kpcircle1(i,2)-sin(se4+se3)*(dns/2+Tshshang)*sin(vhorizon/(dns/2)*(i-1)-finea),kpcircle1(i,3)" & ChrW(13) & ChrW(10)
        S1 = S1 & "*enddo" & ChrW(13) & ChrW(10) & ChrW(13) & ChrW(10)

        '将滚圆展开为直角 (1)
        S1 = S1 & "*do,i,1,Nmainarc," & ChrW(13) & ChrW(10)
        S1 = S1 & "*do,j,1,7," & ChrW(13) & ChrW(10)
        ' With i=1, j=1 and Nmainarc=16, the keypoint handled is 17. kptocs is not a built-in
        ' command, so it is resolved from the macro library registered by *ULIB.
        S1 = S1 & "kptocs,((i-1)*7+j)+Nmainarc,cylin,dnS/2" & ChrW(13) & ChrW(10)
        S1 = S1 & "kptocs," & ChrW(13) & ChrW(10)
        S1 = S1 & "*enddo" & ChrW(13) & ChrW(10)
        S1 = S1 & "*enddo" & ChrW(13) & ChrW(10) & ChrW(13) & ChrW(10)

        ' Create Lines for 6 areas
        S1 = S1 & "*do,i,1,Nmainarc," & ChrW(13) & ChrW(10)
        S1 = S1 & "*do,j,1,7," & ChrW(13) & ChrW(10)
        ' Consecutive keypoints are joined within a row of 7. For example, i=2, j=3, Nmainarc=16
        ' joins keypoints 26 and 27.
        S1 = S1 & "L,(i-1)*7+j+Nmainarc,(i-1)*7+j+1+Nmainarc" & ChrW(13) & ChrW(10)
        S1 = S1 & "*enddo" & ChrW(13) & ChrW(10)
        S1 = S1 & "*enddo" & ChrW(13) & ChrW(10)
        S1 = S1 & "*do,i,1,Nmainarc," & ChrW(13) & ChrW(10)
        S1 = S1 & "*do,j,1,7," & ChrW(13) & ChrW(10)
        ' LGEN with ITIME=2 makes one copy of each line, shifted in Z (the seventh field) by minus
        ' the summed thicknesses.
        S1 = S1 & "lgen,2,(i-1)*7+j+Nmainarc,,,,,-(Tshshang+Tshcone+Tshxia)," & ChrW(13) & ChrW(10)
        S1 = S1 & "*enddo" & ChrW(13) & ChrW(10)
        S1 = S1 & "*enddo" & ChrW(13) & ChrW(10) & ChrW(13) & ChrW(10)

        ' Create Areas
        S1 = S1 & "*do,i,1,Nmainarc," & ChrW(13) & ChrW(10)
        S1 = S1 & "*do,j,1,7," & ChrW(13) & ChrW(10)
        ' Line numbers for i=1, j=1 come out as 1, 14, 15, 7, 2, 8.
        S1 = S1 & "AL,(i-1)*2*7+2*j-1,(i-1)*2*7+2*j-1+2*7-1,(i-1)*2*7+2*j-1+2*7,(i-1)*2*7+2*j-1+6,(i-1)*2*7+2*j-1+1,(i-1)*2*7+2*j-1+7" & ChrW(13) & ChrW(10)
        ' 0.25, 0.5 and 0.75 times Nmainarc must be whole keypoint offsets, so Nmainarc must be a
        ' multiple of 4.
        S1 = S1 & "L,(i-1)*7+j+0.25*Nmainarc,(i-1)*7+j+1+0.25*Nmainarc" & ChrW(13) & ChrW(10)
        S1 = S1 & "lgen,2,(i-1)*7+j+0.25*Nmainarc,,,,,,-(w1)/nb1" & ChrW(13) & ChrW(10)
        S1 = S1 & "AREVERSE,_Y1+~LOCUATD~" & ChrW(13) & ChrW(10)
        S1 = S1 & "L,(i-1)*7+j+0.5*Nmainarc,(i-1)*7+j+1+0.5*Nmainarc" & ChrW(13) & ChrW(10)
        S1 = S1 & "lgen,2,(i-1)*7+j+0.5*Nmainarc,,,,,,-(w2)/nb2" & ChrW(13) & ChrW(10)
        S1 = S1 & "AREVERSE,_Y1+~LOCUATD~" & ChrW(13) & ChrW(10)
        S1 = S1 & "L,(i-1)*7+j+0.75*Nmainarc,(i-1)*7+j+1+0.75*Nmainarc" & ChrW(13) & ChrW(10)
        S1 = S1 & "lgen,2,(i-1)*7+j+0.75*Nmainarc,,,,,,-(w3)/nb3" & ChrW(13) & ChrW(10)
        S1 = S1 & "AREVERSE,_Y1+~LOCUATD~" & ChrW(13) & ChrW(10)
        S1 = S1 & "*enddo" & ChrW(13) & ChrW(10)
        S1 = S1 & "*enddo" & ChrW(13) & ChrW(10) & ChrW(13) & ChrW(10)

        '=======Create Lines for 2,4,5 
        S1 = S1 & "*do,i,1,Nmainarc," & ChrW(13) & ChrW(10)
        S1 = S1 & "*do,j,1,7," & ChrW(13) & ChrW(10)
        ' Here j steps by 7 through the keypoint numbers, so these lines run across the rows
        ' rather than along them.
        S1 = S1 & "L,i+(j-1)*7+Nmainarc,i+(j-1)*7+1+Nmainarc" & ChrW(13) & ChrW(10)
        S1 = S1 & "*enddo" & ChrW(13) & ChrW(10)
        S1 = S1 & "*enddo" & ChrW(13) & ChrW(10) & ChrW(13) & ChrW(10)

        ' Create Areas
        S1 = S1 & "*do,i,1,Nmainarc," & ChrW(13) & ChrW(10)
        S1 = S1 & "*do,j,1,7," & ChrW(13) & ChrW(10)
        ' With i=1, j=1 and Nmainarc=16, the lines listed are 1, 113, 114, 2 and 3. The term
        ' 7*nmainarc offsets into the lines created by the earlier loops.
        S1 = S1 & "AL,i+(j-1)*7,i+(j-1)*7+7*nmainarc,i+(j-1)*7+7*nmainarc+1,i+(j-1)*7+1,i+(j-1)*7+1+1," & ChrW(13) & ChrW(10)
        S1 = S1 & "*enddo" & ChrW(13) & ChrW(10)
        S1 = S1 & "*enddo" & ChrW(13) & ChrW(10) & ChrW(13) & ChrW(10)

        '*********************接管部分*************************************
        S1 = S1 & "et, 2, SHELL181,,,2" & ChrW(13) & ChrW(10)
        S1 = S1 & "KEYOPT,2,2,2" & ChrW(13) & ChrW(10)
        S1 = S1 & "KEYOPT,2,7,2" & ChrW(13) & ChrW(10)
        ' The text is only returned here; writing it to a file is left to the caller.
        Return S1
    End Function
End Module
