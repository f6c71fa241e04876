''' <summary>
''' Defines fixed numeric positions and display labels for generator-controller data. It has no
''' methods, only declarations: an enumeration whose 437 members take the values 0 to 436 from
''' declaration order alone, and four label arrays for a separate HGM9420N layout. The enumeration
''' names alarm flags, port states, mains and generator readings, engine and sensor values, counters
''' and controller details. The arrays form two Chinese/English pairs: _C with _E for indexes 0 to
''' 188, and _RC with _RE for 0 to 179. The two pairs use different layouts, so one index can name
''' different items across them: 035 is 无功百分比 in _C but A相有功功率L in _RC. As Module members they are
''' shared, and the arrays are public writable fields typed Object.
''' </summary>
Module Mod_Def_XY
    ''' <summary>
    ''' Members have no explicit values, so each one equals its declaration position counted from 0.
    ''' 公共报警 is 0 and the last member, FMI_OC, is 436, which gives 437 positions. The first number
    ''' in every trailing comment follows this count. The second number, where present, does not: it
    ''' runs 31 above the first from 145 to 344, and 41 above it from 345 on. Inserting, deleting or
    ''' reordering any member, including a 保留 placeholder, shifts the value of every member after
    ''' it. To keep existing values, placeholders stay and new members go after FMI_OC.
    ''' </summary>
    Public Enum Def_XY
        公共报警                         '000  B主机内部继电器动作原理，1表示触点吸合，为识别方便建议调整为：0表示公共报警继电器闭合；1表示公共报警继电器断开
        停机报警1                     '001
        停机报警2                     '002
        停机报警3                     '003
        停机报警4                     '004
        停机报警5                     '005
        停机报警6                     '006
        停机报警7                     '007
        停机报警8                     '008
        停机报警9                     '009
        停机报警10                   '010
        停机报警11                   '011
        停机报警12                   '012
        停机报警13                   '013
        停机报警14                   '014
        停机报警15                   '015
        停机报警16                   '016
        停机报警17                   '017
        停机报警18                   '018
        停机报警19                   '019
        停机报警20                   '020
        跳闸停机报警1                '021
        跳闸停机报警2                '022
        跳闸停机报警3                '023
        跳闸停机报警4                '024
        跳闸停机报警5                '025
        跳闸停机报警6                '026
        跳闸停机报警7                '027
        跳闸停机报警8                '028
        跳闸停机报警9                '029
        跳闸停机报警10               '030
        跳闸停机报警11               '031
        跳闸停机报警12               '032
        跳闸停机报警13               '033
        跳闸停机报警14               '034
        跳闸停机报警15               '035
        跳闸停机报警16               '036
        跳闸停机报警17               '037
        跳闸停机报警18               '038
        跳闸停机报警19               '039
        跳闸停机报警20               '040
        跳闸报警1                    '041
        跳闸报警2                    '042
        跳闸报警3                    '043
        跳闸报警4                    '044
        跳闸报警5                    '045
        跳闸报警6                    '046
        跳闸报警7                    '047
        跳闸报警8                    '048
        跳闸报警9                    '049
        跳闸报警10                   '050
        跳闸报警11                   '051
        跳闸报警12                   '052
        跳闸报警13                   '053
        跳闸报警14                   '054
        跳闸报警15                   '055
        跳闸报警16                   '056
        跳闸报警17                   '057
        跳闸报警18                   '058
        跳闸报警19                   '059
        跳闸报警20                   '060        
        安全跳闸停机报警1            '061
        安全跳闸停机报警2            '062
        安全跳闸停机报警3            '063
        安全跳闸停机报警4            '064
        安全跳闸停机报警5            '065
        安全跳闸停机报警6            '066
        安全跳闸停机报警7            '067
        安全跳闸停机报警8            '068
        安全跳闸停机报警9            '069
        安全跳闸停机报警10           '070
        安全跳闸停机报警11           '071
        安全跳闸停机报警12           '072
        安全跳闸停机报警13           '073
        安全跳闸停机报警14           '074
        安全跳闸停机报警15           '075
        安全跳闸停机报警16           '076
        安全跳闸停机报警17           '077
        安全跳闸停机报警18           '078
        安全跳闸停机报警19           '079
        安全跳闸停机报警20           '080
        安全跳闸报警1                '081
        安全跳闸报警2                '082
        安全跳闸报警3                '083
        安全跳闸报警4                '084
        安全跳闸报警5                '085
        安全跳闸报警6                '086
        安全跳闸报警7                '087
        安全跳闸报警8                '088
        安全跳闸报警9                '089
        安全跳闸报警10               '090
        安全跳闸报警11               '091
        安全跳闸报警12               '092
        安全跳闸报警13               '093
        安全跳闸报警14               '094
        安全跳闸报警15               '095
        安全跳闸报警16               '096
        安全跳闸报警17               '097
        安全跳闸报警18               '098
        安全跳闸报警19               '099
        安全跳闸报警20               '100
        闭锁1                        '101
        闭锁2                        '102
        闭锁3                        '103
        闭锁4                        '104
        闭锁5                        '105
        闭锁6                        '106
        闭锁7                        '107
        闭锁8                        '108
        闭锁9                        '109
        闭锁10                       '110
        闭锁11                       '111
        闭锁12                       '112
        闭锁13                       '113
        闭锁14                       '114
        闭锁15                       '115
        闭锁16                       '116
        闭锁17                       '117
        闭锁18                       '118
        闭锁19                       '119
        闭锁20                       '120
        警告1                        '121
        警告2                        '122
        警告3                        '123
        警告4                        '124
        警告5                        '125
        警告6                        '126
        警告7                        '127
        警告8                        '128
        警告9                        '129
        警告10                       '130
        警告11                       '131
        警告12                       '132
        警告13                       '133
        警告14                       '134
        警告15                       '135
        警告16                       '136
        警告17                       '137
        警告18                       '138
        警告19                       '139
        警告20                       '140
        输入口状态                      '141
        ''' <summary>
        ''' Positions 141 to 144 alternate input and output state: 输入口状态 141, DIN16输入口1状态 142, 输出口状态
        ''' 143, DOUT16输出口状态 144.
        ''' </summary>
        DIN16输入口1状态                '142
        输出口状态                       '143  #????第一点????
        ''' <summary>
        ''' 公共报警 sits alone at 0, and seven alarm groups of twenty members follow in a fixed order:
        ''' 停机报警, 跳闸停机报警, 跳闸报警, 安全跳闸停机报警, 安全跳闸报警, 闭锁, 警告. Member n of group k, with k counted from
        ''' 0, is at 20k + n. For example, 闭锁5 is 20·5 + 5 = 105 and 警告20 is 20·6 + 20 = 140.
        ''' DOUT16输出口状态 at 144 is the last member whose trailing comment carries a single number.
        ''' </summary>
        DOUT16输出口状态                '144
        保留1                        '145 176
        保留2                        '146 177
        保留3                        '147 178
        保留4                        '148 179
        市电正常                      '149 180 市电正常时所有市电电压、频率数据显示为0
        市电异常                      '150 181
        保留5                        '151 182
        保留6                        '152 183
        保留7                        '153 184
        保留8                        '154 185
        市电UAB_低                  '155 186
        市电UAB_高                  '156 187
        市电UBC_低                  '157 188
        市电UBC_高                  '158 189
        市电UCA_低                  '159 190
        市电UCA_高                  '160 191
        市电UA_低                  '161 192
        市电UA_高                  '162 193
        市电UB_低                  '163 194
        市电UB_高                  '164 195
        市电UC_低                  '165 196
        市电UC_高                  '166 197
        市电UA相位                  '167 198
        市电UB相位                  '168 199
        市电UC相位                  '169 200
        市电频率                    '170 201
        保留11                   '171 202
        保留12                   '172 203
        保留13                   '173 204
        保留14                   '174 205
        发电UAB_低                  '175 206
        发电UAB_高                  '176 207
        发电UBC_低                  '177 208
        发电UBC_高                  '178 209
        发电UCA_低                  '179 210
        发电UCA_高                  '180 211
        发电UA_低                  '181 212
        发电UA_高                  '182 213       
        发电UB_低                  '183 214
        发电UB_高                  '184 215
        发电UC_低                  '185 216
        发电UC_高                  '186 217
        发电UA相位                  '187 218
        发电UB相位                  '188 219
        发电UC相位                  '189 220
        发电频率                    '190 221 
        电压差                    '191 222
        频率差                    '192 223
        相位差                    '193 224
        保留15                   '194 225
        保留16                   '195 226
        保留17                   '196 227
        保留18                   '197 228
        保留19                   '198 229
        保留20                   '199 230
        保留21                   '200 231
        ''' <summary>
        ''' A, B, C and N currents occupy 201 to 204, and their phase angles occupy 205 to 208 in
        ''' the same order. An angle's position is therefore the current's position plus 4: C at 203
        ''' has its angle at 207.
        ''' </summary>
        A相电流                  '201 232
        ''' <summary>
        ''' Each current takes a single position, unlike the mains and generator voltages above,
        ''' which take a _低/_高 pair each. Those two voltage blocks share one 16-entry layout, so a
        ''' generator entry is its mains counterpart plus 20. For example, 市电UCA_高 at 160 pairs with
        ''' 发电UCA_高 at 180, and 市电频率 at 170 pairs with 发电频率 at 190.
        ''' </summary>
        B相电流                  '202 233
        ''' <summary>
        ''' For phase p (A = 0, B = 1, C = 2) the current is at 201 + p, so C is at 203. The power
        ''' factors further down keep the same A, B, C order at 233 + p. That puts C's factor at
        ''' 235, 32 positions after its current.
        ''' </summary>
        C相电流                  '203 234
        ''' <summary>
        ''' The N current has no matching power entries; the power blocks below cover only A, B, C
        ''' and total.
        ''' </summary>
        N相电流                  '204 235
        ''' <summary>
        ''' The angle block starts right after N at 204 with no placeholder between, and that is
        ''' what keeps the plus-4 relation. A member inserted anywhere from 201 to 208 would break
        ''' it and would also shift every power entry from 209 on.
        ''' </summary>
        A相电流相位                  '205 236
        ''' <summary>
        ''' B's angle is 202 + 4 = 206. Its second trailing number, 237, is 206 + 31, as for every
        ''' member from 145 to 344.
        ''' </summary>
        B相电流相位                  '206 237
        ''' <summary>
        ''' The plus-4 pairing also holds in the second numbering, because both members move by the
        ''' same 31: the C current is 234 there and its angle is 238.
        ''' </summary>
        C相电流相位                  '207 238
        ''' <summary>
        ''' This name uses 线 where the three before it use 相, and it is used as written. At 208 it
        ''' closes the eight-member current run, and active power starts at 209 right after it.
        ''' </summary>
        N线电流相位                  '208 239
        ''' <summary>
        ''' Each power value takes two consecutive positions, low part first, in the order A, B, C,
        ''' total. Active power uses 209 to 216. Reactive and apparent power repeat the same
        ''' eight-position pattern at 217 and 225. For phase p (A = 0, B = 1, C = 2, total = 3), the
        ''' low part is at base + 2p and the high part at base + 2p + 1.
        ''' </summary>
        A相有功功率低                '209 240
        ''' <summary>
        ''' A active power high is 209 + 2·0 + 1 = 210. It sits right after its low part at 209, and
        ''' its second trailing number is 241.
        ''' </summary>
        A相有功功率高                '210 241
        ''' <summary>
        ''' B active power low is 209 + 2·1 = 211, and B's high part follows at 212.
        ''' </summary>
        B相有功功率低                '211 242
        ''' <summary>
        ''' B active power high is 209 + 2·1 + 1 = 212. In the second numbering the same pair is 242
        ''' and 243, still low first.
        ''' </summary>
        B相有功功率高                '212 243
        ''' <summary>
        ''' C active power low is 209 + 2·2 = 213. The total (p = 3) comes next at 215 and 216
        ''' instead of a fourth phase, so the block ends at 216.
        ''' </summary>
        C相有功功率低                '213 244
        ''' <summary>
        ''' C active power high is 209 + 4 + 1 = 214. Every power block is eight positions long, so
        ''' all three can be read as 209 + 8b + 2p, plus 1 for the high part, with b = 0 for active,
        ''' 1 for reactive and 2 for apparent. For example, reactive B low is 209 + 8 + 2 = 219.
        ''' </summary>
        C相有功功率高                '214 245
        总有功功率低               '215 246
        总有功功率高               '216 247
        ''' <summary>
        ''' Reactive power block, base 217. For example, C phase high is 217 + 4 + 1 = 222, and
        ''' total high is 217 + 6 + 1 = 224.
        ''' </summary>
        A相无功功率低                '217 248
        ''' <summary>
        ''' A reactive power high is 217 + 1 = 218, eight positions after A active power high at
        ''' 210.
        ''' </summary>
        A相无功功率高                '218 249
        ''' <summary>
        ''' B reactive power low is 217 + 2 = 219. In the combined form, with b = 1, it is 209 + 8 +
        ''' 2.
        ''' </summary>
        B相无功功率低                '219 250
        ''' <summary>
        ''' B reactive power high is 217 + 2 + 1 = 220, and its second trailing number is 251.
        ''' </summary>
        B相无功功率高                '220 251
        ''' <summary>
        ''' C reactive power low is 217 + 4 = 221, and the reactive total pair then takes 223 and
        ''' 224.
        ''' </summary>
        C相无功功率低                '221 252
        ''' <summary>
        ''' The same phase and part sit exactly eight apart across the three blocks. For example, C
        ''' high is 214 for active power, 222 here and 230 for apparent power.
        ''' </summary>
        C相无功功率高                '222 253
        总无功功率低                '223 254
        总无功功率高                '224 255
        ''' <summary>
        ''' Apparent power block, base 225. For example, B phase low is 225 + 2 = 227, and total
        ''' high is 225 + 6 + 1 = 232.
        ''' </summary>
        A相视在功率低                '225 256
        ''' <summary>
        ''' A apparent power high is 225 + 1 = 226. The apparent block's base, 225, is 209 + 16,
        ''' which is b = 2 in the combined form.
        ''' </summary>
        A相视在功率高                '226 257
        ''' <summary>
        ''' In the combined form, B apparent power low is 209 + 8·2 + 2·1 = 227, and its second
        ''' trailing number is 258.
        ''' </summary>
        B相视在功率低                '227 258
        ''' <summary>
        ''' B apparent power high is 225 + 2 + 1 = 228, and its second trailing number is 259.
        ''' </summary>
        B相视在功率高                '228 259
        ''' <summary>
        ''' C apparent power low is 225 + 4 = 229, sixteen positions after C active power low at
        ''' 213.
        ''' </summary>
        C相视在功率低                '229 260
        ''' <summary>
        ''' C apparent power high is 225 + 5 = 230. The total pair at 231 and 232 ends the power
        ''' blocks, and the power factors start at 233.
        ''' </summary>
        C相视在功率高                '230 261
        总视在功率低                '231 262
        总视在功率高                '232 263
        ''' <summary>
        ''' Power factors take one position each, 233 to 236, with the average last. Unlike the
        ''' powers above, they have no low/high split.
        ''' </summary>
        A相功率因数                '233 264
        ''' <summary>
        ''' B power factor is 233 + 1 = 234. Each factor takes one position, so the four factors
        ''' span four members where each power block spans eight.
        ''' </summary>
        B相功率因数                '234 265
        ''' <summary>
        ''' C power factor is at 235. After the average at 236, 负序电流百分比, 零序电流百分比 and 负序电流 take 237
        ''' to 239. Then seven 保留39 placeholders fill 240 to 246 before 发动机转速 at 247.
        ''' </summary>
        C相功率因数                '235 266
        平均功率因数                '236 267
        负序电流百分比            '237 268
        零序电流百分比            '238 269
        负序电流            '239 270
        保留39_0                    '240 271
        保留39_1                    '241 272
        保留39_2                    '242 273
        保留39_3                    '243 274
        保留39_4                    '244 275
        保留39_5                    '245 276
        保留39_6                    '246 277
        发动机转速               '247 278 
        电池电压              '248 279
        充电机电压             '249 280
        保留40_1                   '250 281
        保留41                   '251 282
        保留42                   '252 283
        保留43                   '253 284
        传感器1电阻值            '254 285
        传感器1数值             '255 286
        传感器2电阻值            '256 287
        传感器2数值             '257 288
        传感器3电阻值            '258 289
        传感器3数值             '259 290
        传感器4电阻值            '260 291
        传感器4数值             '261 292
        传感器5电阻值            '262 293
        传感器5数值             '263 294
        保留43_1                   '264 295
        保留43_2                   '265 296
        保留44                   '266 297
        发动机负载百分比              '267 298
        冷却液位              '268 299
        机油温度              '269 300  
        冷却液压力              '270 301
        燃油压力               '271 302
        燃油温度               '272 303
        进气口温度              '273 304
        排气口温度              '274 305
        涡轮压力               '275 306
        燃油消耗              '276 307
        累计燃油消耗低位              '277 308
        累计燃油消耗高位              '278 309
        保留46                  '279 310
        保留47                  '280 311
        保留48                  '281 312
        保留49                  '282 313
        保留50                  '283 314
        保留51                  '284 315
        保留52                 '285 316
        保留53                 '286 317
        保留54                 '287 318 
        保留55                  '288 319
        保留56                  '289 320
        保留57                  '290 321
        保留58                  '291 322
        保留59                  '292 323
        保留60                  '293 324
        保留61                  '294 325
        市电功率因数              '295 326
        发电机状态               '296 327
        发电延时值               '297 328
        远程开机状态             '298 329
        远程开机延时值             '299 330
        发电开关状态              '300 331
        发电开关转换延时值             '301 332
        市电状态              '302 333
        市电延时值              '303 334
        保留62                  '304 335
        保留63                  '305 336
        累计运行小时              '306 337
        累计运行分钟              '307 338
        累计运行秒种                       '308 339
        累计开机次数                        '309 340
        累计电能Kwh低                 '310 341
        累计电能Kwh高                 '311 342
        累计电能Kvarh低位             '312 343
        累计电能Kvarh高位             '313 344
        累计电能KVAh低位              '314 345
        累计电能KVAh高位              '315      346 
        累计电能NKwh低位              '316 347
        累计电能NKwh高位              '317 348
        维护剩余时间小时              '318 349
        维护剩余时间分钟              '319 350
        维护剩余时间秒钟              '320 351 
        保留64               '321 352
        保留65               '322 353 
        保留68               '323 354
        控制器型号              '324 355
        控制器软件版本              '325 356
        控制器硬件版本              '326 357
        发布年                     '327 358  
        发布月                     '328 359
        发布日                     '329 360
        保留69               '330 361
        保留70               '331 362
        控制器时间年                '332 363
        控制器时间月                '333 364
        控制器时间日                '334 365
        控制器时间星期                '335 366
        控制器时间时                '336 367
        控制器时间分                '337 368
        控制器时间秒                '338 369
        保留71                   '339 370
        保留72                   '340 371      
        保留73                  '341 372
        保留74                  '342 373 
        保留75                  '343 374
        保留76                  '344 375
        ''' <summary>
        ''' AIN24_1 sensors 15 to 24 come before sensors 1 to 14, which start at 392. Here the
        ''' position is 330 + n, so sensor 20 is 350.
        ''' </summary>
        AIN24_1传感器15数值         '345 386 
        ''' <summary>
        ''' Because of the split, turning an AIN24_1 sensor number n into a position needs a branch:
        ''' n ≥ 15 gives 330 + n, and n ≤ 14 gives 391 + n. Sensor 16 is 330 + 16 = 346, with second
        ''' trailing number 387.
        ''' </summary>
        AIN24_1传感器16数值         '346 387 
        ''' <summary>
        ''' Sensor 17 is at 347. These AIN24 blocks hold one 数值 per sensor, while 传感器1 to 传感器5 at
        ''' 254 to 263 alternate 电阻值 and 数值. For those, sensor k's resistance is at 252 + 2k and its
        ''' value at 253 + 2k, so 传感器3数值 is at 259.
        ''' </summary>
        AIN24_1传感器17数值         '347 388
        ''' <summary>
        ''' Sensor 18 is at 348. Earlier counters keep hour, minute and second in consecutive
        ''' positions: 累计运行 at 306 to 308, followed by 累计开机次数 at 309, and 维护剩余时间 at 318 to 320.
        ''' </summary>
        AIN24_1传感器18数值         '348 389
        ''' <summary>
        ''' Sensor 19 is at 349. The energy totals earlier form four low/high pairs from 310 in the
        ''' order Kwh, Kvarh, KVAh, NKwh. Pair j, counted from 0, has its low part at 310 + 2j, so
        ''' KVAh low is at 314.
        ''' </summary>
        AIN24_1传感器19数值         '349 390 
        ''' <summary>
        ''' The controller entries before this block are 控制器型号, 软件版本 and 硬件版本 at 324 to 326 and
        ''' 发布年/月/日 at 327 to 329. The controller clock follows at 332 to 338 in the order year,
        ''' month, day, weekday, hour, minute, second.
        ''' </summary>
        AIN24_1传感器20数值         '350 391
        ''' <summary>
        ''' Sensor 21 is at 330 + 21 = 351. Its second trailing number, 392, equals the first number
        ''' of AIN24_1传感器1数值, so a search of the trailing comments for 392 finds both members.
        ''' </summary>
        AIN24_1传感器21数值         '351 392
        ''' <summary>
        ''' Sensor 22 is at 352, and the same sensor on AIN24_2 sits ten higher, at 362.
        ''' </summary>
        AIN24_1传感器22数值         '352 393
        ''' <summary>
        ''' Sensor 23 is at 353, with second trailing number 394.
        ''' </summary>
        AIN24_1传感器23数值         '353 394 
        ''' <summary>
        ''' Sensor 24 at 354 is the last of this AIN24_1 run. AIN24_2 sensor 15 follows directly at
        ''' 355, with no placeholder between.
        ''' </summary>
        AIN24_1传感器24数值         '354 395
        ''' <summary>
        ''' AIN24_2 sensors 15 to 24 start ten positions after the matching AIN24_1 block. The
        ''' position is 340 + n, so sensor 15 is 355 and sensor 24 is 364.
        ''' </summary>
        AIN24_2传感器15数值         '355 396      
        ''' <summary>
        ''' AIN24_2 sensor 16 is at 340 + 16 = 356, ten above AIN24_1 sensor 16 at 346.
        ''' </summary>
        AIN24_2传感器16数值         '356 397      
        ''' <summary>
        ''' Sensor 17 is at 357, and its second trailing number, 398, is 41 higher.
        ''' </summary>
        AIN24_2传感器17数值         '357 398      
        ''' <summary>
        ''' AIN24_2 needs the same branch as AIN24_1: n ≥ 15 gives 340 + n, and n ≤ 14 gives 405 +
        ''' n. So sensor 18 is at 358 here, and sensor 4 is at 409.
        ''' </summary>
        AIN24_2传感器18数值         '358 399      
        ''' <summary>
        ''' Sensor 19 is at 340 + 19 = 359.
        ''' </summary>
        AIN24_2传感器19数值         '359 400      
        ''' <summary>
        ''' Sensor 20 is at 360, with second trailing number 401.
        ''' </summary>
        AIN24_2传感器20数值         '360 401      
        ''' <summary>
        ''' Sensor 21 is at 340 + 21 = 361.
        ''' </summary>
        AIN24_2传感器21数值         '361 402      
        ''' <summary>
        ''' Sensor 22 is at 362. Across both boards, sensors 15 to 24 fill the twenty positions 345
        ''' to 364 in one unbroken run, with AIN24_1 first.
        ''' </summary>
        AIN24_2传感器22数值         '362 403      
        ''' <summary>
        ''' Sensor 23 is at 363, with second trailing number 404.
        ''' </summary>
        AIN24_2传感器23数值         '363 404      
        ''' <summary>
        ''' After sensor 24 come twelve placeholders, 保留98 to 保留109, at 365 to 376. Then user
        ''' counters A take 377 to 382 and user counters B take 383 to 388 in the same six-entry
        ''' layout. A B entry is therefore its A entry plus 6: 用户累计运行秒B is 379 + 6 = 385.
        ''' </summary>
        AIN24_2传感器24数值         '364 405      
        保留98                   '365 406   
        保留99                   '366 407   
        保留100                  '367 408   
        保留101                  '368 409   
        保留102                  '369 410   
        保留103                  '370 411      
        保留104                  '371 412   
        保留105                  '372 413   
        保留106                  '373 414   
        保留107                  '374 415      
        保留108                  '375 416      
        保留109                  '376 417  
        用户累计运行小时A              '377 418
        用户累计运行分钟A              '378 419
        用户累计运行秒A                       '379 420
        用户累计开机次数A                        '380 421
        用户累计电能A_kWh低                 '381 422
        用户累计电能A_kWh高                 '382 423
        用户累计运行小时B              '383 424
        用户累计运行分钟B              '384 425
        用户累计运行秒B                       '385 426
        用户累计开机次数B                        '386 427
        用户累计电能B_kWh低                 '387 428
        用户累计电能B_kWh高                 '388	429	
        保留110                  '389 430  
        保留111                  '390 431
        保留112                  '391 432      
        ''' <summary>
        ''' AIN24_1 sensors 1 to 14 sit here, after sensors 15 to 24, so sensor number and position
        ''' do not form one sequence. For n from 1 to 14 the position is 391 + n, so sensor 1 is 392
        ''' and sensor 14 is 405. Sensor 15 is back at 345.
        ''' </summary>
        AIN24_1传感器1数值          '392 433     
        ''' <summary>
        ''' AIN24_1 sensor 2 is at 391 + 2 = 393, with second trailing number 434.
        ''' </summary>
        AIN24_1传感器2数值          '393 434      
        ''' <summary>
        ''' Sensor 3 is at 391 + 3 = 394.
        ''' </summary>
        AIN24_1传感器3数值          '394 435      
        ''' <summary>
        ''' Sensor 4 is at 395. Three placeholders, 保留110 to 保留112 at 389 to 391, sit between the
        ''' user counters and this block, which is why the offset here is 391.
        ''' </summary>
        AIN24_1传感器4数值          '395 436      
        ''' <summary>
        ''' Sensor 5 is at 396, and the AIN24_2 sensor with the same number is 14 higher, at 410.
        ''' </summary>
        AIN24_1传感器5数值          '396 437      
        ''' <summary>
        ''' Sensor 6 is at 397, with second trailing number 438.
        ''' </summary>
        AIN24_1传感器6数值          '397 438      
        ''' <summary>
        ''' Sensor 7 is at 391 + 7 = 398.
        ''' </summary>
        AIN24_1传感器7数值          '398 439      
        ''' <summary>
        ''' Sensor 8 is at 399, and AIN24_2 sensor 8 is at 399 + 14 = 413.
        ''' </summary>
        AIN24_1传感器8数值          '399 440      
        ''' <summary>
        ''' Sensor 9 is at 400, with second trailing number 441.
        ''' </summary>
        AIN24_1传感器9数值          '400 441      
        ''' <summary>
        ''' Sensor 10 is at 391 + 10 = 401.
        ''' </summary>
        AIN24_1传感器10数值          '401 442
        ''' <summary>
        ''' Sensor 11 is at 402, with second trailing number 443.
        ''' </summary>
        AIN24_1传感器11数值          '402 443
        ''' <summary>
        ''' Sensor 12 is at 391 + 12 = 403.
        ''' </summary>
        AIN24_1传感器12数值          '403 444      
        ''' <summary>
        ''' Sensor 13 is at 404, and AIN24_2 sensor 13 is at 418.
        ''' </summary>
        AIN24_1传感器13数值          '404 445
        ''' <summary>
        ''' Sensor 14 closes the AIN24_1 run. AIN24_2 sensor 1 follows at 406 with no gap, which
        ''' gives the fixed offset of 14 between the two boards' sensors 1 to 14.
        ''' </summary>
        AIN24_1传感器14数值          '405 446
        ''' <summary>
        ''' AIN24_2 sensors 1 to 14 start 14 positions after AIN24_1 sensor 1. The position is 405 +
        ''' n, so sensor 1 is 406 and sensor 14 is 419.
        ''' </summary>
        AIN24_2传感器1数值          '406 447     
        ''' <summary>
        ''' AIN24_2 sensor 2 is at 405 + 2 = 407, with second trailing number 448.
        ''' </summary>
        AIN24_2传感器2数值          '407 448      
        ''' <summary>
        ''' Sensor 3 is at 405 + 3 = 408.
        ''' </summary>
        AIN24_2传感器3数值          '408 449      
        ''' <summary>
        ''' Sensor 4 is at 409, matching the 405 + n rule.
        ''' </summary>
        AIN24_2传感器4数值          '409 450      
        ''' <summary>
        ''' Sensor 5 is at 410, fourteen above AIN24_1 sensor 5 at 396.
        ''' </summary>
        AIN24_2传感器5数值          '410 451      
        ''' <summary>
        ''' Sensor 6 is at 411, with second trailing number 452.
        ''' </summary>
        AIN24_2传感器6数值          '411 452      
        ''' <summary>
        ''' Sensor 7 is at 405 + 7 = 412.
        ''' </summary>
        AIN24_2传感器7数值          '412 453      
        ''' <summary>
        ''' Sensor 8 is at 405 + 8 = 413.
        ''' </summary>
        AIN24_2传感器8数值          '413 454      
        ''' <summary>
        ''' Sensor 9 is at 414, with second trailing number 455.
        ''' </summary>
        AIN24_2传感器9数值          '414 455      
        ''' <summary>
        ''' Sensor 10 is at 405 + 10 = 415.
        ''' </summary>
        AIN24_2传感器10数值          '415 456
        ''' <summary>
        ''' Sensor 11 is at 405 + 11 = 416.
        ''' </summary>
        AIN24_2传感器11数值          '416 457
        ''' <summary>
        ''' Sensor 12 is at 417, with second trailing number 458.
        ''' </summary>
        AIN24_2传感器12数值          '417 458 
        ''' <summary>
        ''' Sensor 13 is at 405 + 13 = 418.
        ''' </summary>
        AIN24_2传感器13数值          '418 459
        ''' <summary>
        ''' After sensor 14 come 实际空燃比, 节气门2开度 and 点火正时 at 420 to 422. The current-run counters
        ''' follow at 423 to 427: hour, minute and second, then an energy low/high pair. Three
        ''' placeholders at 428 to 430 and 电压不平衡 at 431 come next.
        ''' </summary>
        AIN24_2传感器14数值          '419 460
        实际空燃比            '420 461
        节气门2开度              '421 462
        点火正时              '422 463
        本次运行小时              '423 464
        本次运行分              '424 465
        本次运行秒              '425 466
        本次运行累计电能低              '426 467
        本次运行累计电能高              '427 468
        保留113                  '428 469      
        保留114                  '429 470
        保留115                  '430 471 
        电压不平衡                '431 472
        ''' <summary>
        ''' The DM1 entries run from 432 to 436: type, count, SPN1 low, SPN1 high, then FMI_OC.
        ''' </summary>
        DM1报警类型                '432 473
        ''' <summary>
        ''' DM1报警个数 is at 433. The enum has only one SPN pair after it, 434 and 435, so whatever
        ''' count this position holds, only SPN1 has positions of its own.
        ''' </summary>
        DM1报警个数                '433 474
        ''' <summary>
        ''' SPN1 spans two positions, low at 434 and high at 435, matching the low-then-high order
        ''' used elsewhere in this enum.
        ''' </summary>
        DM1报警SPN1低                '434 475
        ''' <summary>
        ''' The SPN1 high part is at 435, with second trailing number 476. Together with 434 it is
        ''' the only low/high pair in the enum after the current-run energy pair at 426 and 427.
        ''' </summary>
        DM1报警SPN1高                '435 476
        ''' <summary>
        ''' FMI_OC is the highest value, 436. Members appended after it leave every existing value
        ''' unchanged.
        ''' </summary>
        FMI_OC                '436 477

    End Enum
    ''' <summary>
    ''' Chinese labels for the HGM9420N layout: 189 entries for positions 0 to 188, each prefixed
    ''' with its own three-digit index. This numbering is separate from Def_XY. Entry 9 here is
    ''' 发电UAB_H, while Def_XY value 9 is 停机报警9, so a Def_XY value cannot index this array. Positions
    ''' 099 to 188 hold odd harmonics 3 to 31, fifteen per group, in the order voltage A/AB, B/BC,
    ''' C/CA, then current A/AB, B/BC, C/CA. The index is 99 + 15·g + (h − 3)/2, with g from 0 to 5.
    ''' For example, current B/BC (g = 4) harmonic 11 is 99 + 60 + 4 = 163, and voltage C/CA (g = 2)
    ''' harmonic 31 is 99 + 30 + 14 = 143.
    ''' </summary>
    Public Def_XY_HGM9420N_Str_C() As Object = {"000 公共报警", "001 跳闸报警", "002 警告报警", "003 谐波越限", _
                                                "004 保留", "005 输入口", "006 保留", "007 输出口", _
                                                "008 保留", "009 发电UAB_H", "010 发电UAB_L", "011 发电UBC_H", _
                                                "012 发电UBC_L", "013 发电UCA_H", "014 发电UCA_L", "015 发电UA_H", _
                                                "016 发电UA_L", "017 发电UB_H", "018 发电UB_L", "019 发电UC_H", _
                                                "020 发电UC_L", "021 发电UA相位", "022 发电UB相位", "023 发电UC相位", _
                                                "024 发电频率", "025 保留", "026 保留", "027 保留", _
                                                "028 A相电流_H", "029 A相电流_L", "030 B相电流_H", "031 B相电流_L", _
                                                "032 C相电流_H", "033 C相电流_L", "034 有功百分比", "035 无功百分比", _
                                                "036 保留", "037 保留", "038 保留", "039 交流输入方式", _
                                                "040 保留", "041 保留", "042 保留", "043 保留", _
                                                "044 A相有功功率L", "045 A相有功功率H", "046 B相有功功率L", "047 B相有功功率H", _
                                                "048 C相有功功率L", "049 C相有功功率H", "050 总有功功率L", "051 总有功功率H", _
                                                "052 A相无功功率L", "053 A相无功功率H", "054 B相无功功率L", "055 B相无功功率H", _
                                                "056 C相无功功率L", "057 C相无功功率H", "058 总无功功率L", "059 总无功功率H", _
                                                "060 A相视在功率L", "061 A相视在功率H", "062 B相视在功率L", "063 B相视在功率H", _
                                                "064 C相视在功率L", "065 C相视在功率H", "066 总视在功率L", "067 总视在功率H", _
                                                "068 A相功率因数", "069 B相功率因数", "070 C相功率因数", "071 平均功率因数", _
                                                "072 A相电压谐波畸变率", "073 B相电压谐波畸变率", "074 C相电压谐波畸变率", "075 A相电流谐波畸变率", _
                                                "076 B相电流谐波畸变率", "077 C相电流谐波畸变率", "078 累计有功电能L", "079 累计有功电能H", _
                                                "080 累计无功电能L", "081 累计无功电能H", "082 控制器型号", "083 控制器软件版本", _
                                                "084 控制器硬件版本", "085 发布年", "086 发布月", "087 发布日", _
                                                "088 保留", "089 保留", "090 保留", "091 保留", _
                                                "092 保留", "093 保留", "094 保留", "095 保留", _
                                                "096 保留", "097 保留", "098 保留", "099 电压A/AB谐波 3次", _
                                                "100 电压A/AB谐波 5次", "101 电压A/AB谐波 7次", "102 电压A/AB谐波 9次", "103 电压A/AB谐波 11次", _
                                                "104 电压A/AB谐波 13次", "105 电压A/AB谐波 15次", "106 电压A/AB谐波 17次", "107 电压A/AB谐波 19次", _
                                                "108 电压A/AB谐波 21次", "109 电压A/AB谐波 23次", "110 电压A/AB谐波 25次", "111 电压A/AB谐波 27次", _
                                                "112 电压A/AB谐波 29次", "113 电压A/AB谐波 31次", "114 电压B/BC谐波 3次", "115 电压B/BC谐波 5次", _
                                                "116 电压B/BC谐波 7次", "117 电压B/BC谐波 9次", "118 电压B/BC谐波 11次", "119 电压B/BC谐波 13次", _
                                                "120 电压B/BC谐波 15次", "121 电压B/BC谐波 17次", "122 电压B/BC谐波 19次", "123 电压B/BC谐波 21次", _
                                                "124 电压B/BC谐波 23次", "125 电压B/BC谐波 25次", "126 电压B/BC谐波 27次", "127 电压B/BC谐波 29次", _
                                                "128 电压B/BC谐波 31次", "129 电压C/CA谐波 3次", "130 电压C/CA谐波 5次", "131 电压C/CA谐波 7次", _
                                                "132 电压C/CA谐波 9次", "133 电压C/CA谐波 11次", "134 电压C/CA谐波 13次", "135 电压C/CA谐波 15次", _
                                                "136 电压C/CA谐波 17次", "137 电压C/CA谐波 19次", "138 电压C/CA谐波 21次", "139 电压C/CA谐波 23次", _
                                                "140 电压C/CA谐波 25次", "141 电压C/CA谐波 27次", "142 电压C/CA谐波 29次", "143 电压C/CA谐波 31次", _
                                                "144 电流A/AB谐波 3次", "145 电流A/AB谐波 5次", "146 电流A/AB谐波 7次", "147 电流A/AB谐波 9次", _
                                                "148 电流A/AB谐波 11次", "149 电流A/AB谐波 13次", "150 电流A/AB谐波 15次", "151 电流A/AB谐波 17次", _
                                                "152 电流A/AB谐波 19次", "153 电流A/AB谐波 21次", "154 电流A/AB谐波 23次", "155 电流A/AB谐波 25次", _
                                                "156 电流A/AB谐波 27次", "157 电流A/AB谐波 29次", "158 电流A/AB谐波 31次", "159 电流B/BC谐波 3次", _
                                                "160 电流B/BC谐波 5次", "161 电流B/BC谐波 7次", "162 电流B/BC谐波 9次", "163 电流B/BC谐波 11次", _
                                                "164 电流B/BC谐波 13次", "165 电流B/BC谐波 15次", "166 电流B/BC谐波 17次", "167 电流B/BC谐波 19次", _
                                                "168 电流B/BC谐波 21次", "169 电流B/BC谐波 23次", "170 电流B/BC谐波 25次", "171 电流B/BC谐波 27次", _
                                                "172 电流B/BC谐波 29次", "173 电流B/BC谐波 31次", "174 电流C/CA谐波 3次", "175 电流C/CA谐波 5次", _
                                                "176 电流C/CA谐波 7次", "177 电流C/CA谐波 9次", "178 电流C/CA谐波 11次", "179 电流C/CA谐波 13次", _
                                                "180 电流C/CA谐波 15次", "181 电流C/CA谐波 17次", "182 电流C/CA谐波 19次", "183 电流C/CA谐波 21次", _
                                                "184 电流C/CA谐波 23次", "185 电流C/CA谐波 25次", "186 电流C/CA谐波 27次", "187 电流C/CA谐波 29次", _
                                                "188 电流C/CA谐波 31次"}

    ''' <summary>
    ''' English counterpart of Def_XY_HGM9420N_Str_C, with the same 189 entries in the same order;
    ''' both arrays change together. For example, 163 is the B/BC current 11th harmonic in both. The
    ''' H/L order is not uniform here. Generator voltages (009 to 020) and phase currents (028 to
    ''' 033) list the high part before the low part. Power and energy pairs (044 to 081) list low
    ''' before high. Def_XY puts low before high throughout. Elements are strings held as Object, so
    ''' callers receive Object values.
    ''' </summary>
    Public Def_XY_HGM9420N_Str_E() As Object = {"000 Common Alarm", "001 Trip Alarm", "002 Warning Alarm", "003 Harmonic violation limit", _
                                                "004 Reserved", "005 input port", "006 Reserved", "007 output port", _
                                                "008 Reserved", "009 Gen UAB_H", "010 Gen UAB_L", "011 Gen UBC_H", _
                                                "012 Gen UBC_L", "013 Gen UCA_H", "014 Gen UCA_L", "015 Gen UA_H", _
                                                "016 Gen UA_L", "017 Gen UB_H", "018 Gen UB_L", "019 Gen UC_H", _
                                                "020 Gen UC_L", "021 Gen UA Phase", "022 Gen UB Phase", "023 Gen UC Phase", _
                                                "024 Gen Frequency", "025 Reserved", "026 Reserved", "027 Reserved", _
                                                "028 IA_H", "029 IA_L", "030 IB_H", "031 IB_L", _
                                                "032 IC_H", "033 IC_L", "034 active percentage", "035 Reactive percentage", _
                                                "036 Reserved", "037 Reserved", "038 Reserved", "039 AC Input Method", _
                                                "040 Reserved", "041 Reserved", "042 Reserved", "043 Reserved", _
                                                "044 A Phase Active Power Low", "045 A Phase Active Power High", "046 B Phase Active Power Low", "047 B Phase Active Power High", _
                                                "048 C Phase Active Power Low", "049 C Phase Active Power High", "050 Total Active Power Low", "051 Total Active Power High", _
                                                "052 A Phase Reactive Power Low", "053 A Phase Reactive Power High", "054 B Phase Reactive Power Low", "055 B Phase Reactive Power High", _
                                                "056 C Phase Reactive Power Low", "057 C Phase Reactive Power High", "058 Total Reactive  Power Low", "059 Total Reactive  Power High", _
                                                "060 A Phase Apparent Power Low", "061 A Phase Apparent Power High", "062 B Phase Apparent Power Low", "063 B Phase Apparent Power High", _
                                                "064 C Phase Apparent Power Low", "065 C Phase Apparent Power High", "066 Total Apparent Power Low", "067 Total Apparent Power High", _
                                                "068 A Phase Power Factor", "069 B Phase Power Factor", "070 C Phase Power Factor", "071 Average Power Factor", _
                                                "072 A Phase Vol harmonic distort", "073 B Phase Vol harmonic distort", "074 C Phase Vol harmonic distort", "075 A Phase Cur harmonic distort", _
                                                "076 B Phase Cur harmonic distort", "077 C Phase Cur harmonic distort", "078 Total Active Energy Low", "079 Total Active Energy High", _
                                                "080 Total Reactive Energy Low", "081 Total Reactive Energy High", "082 Controller Model", "083 Controller Software Version", _
                                                "084 Controller Hardware Version", "085 Controller Release Time(Year)", "086 Controller Release Time(Month)", "087 Controller Release Time(Day)", _
                                                "088 Reserved", "089 Reserved", "090 Reserved", "091 Reserved", _
                                                "092 Reserved", "093 Reserved", "094 Reserved", "095 Reserved", _
                                                "096 Reserved", "097 Reserved", "098 Reserved", "099 A/AB Volt. Harmonic 3", _
                                                "100 A/AB Volt. Harmonic 5", "101 A/AB Volt. Harmonic 7", "102 A/AB Volt. Harmonic 9", "103 A/AB Volt. Harmonic 11", _
                                                "104 A/AB Volt. Harmonic 13", "105 A/AB Volt. Harmonic 15", "106 A/AB Volt. Harmonic 17", "107 A/AB Volt. Harmonic 19", _
                                                "108 A/AB Volt. Harmonic 21", "109 A/AB Volt. Harmonic 23", "110 A/AB Volt. Harmonic 25", "111 A/AB Volt. Harmonic 27", _
                                                "112 A/AB Volt. Harmonic 29", "113 A/AB Volt. Harmonic 31", "114 B/BC Volt. Harmonic 3", "115 B/BC Volt. Harmonic 5", _
                                                "116 B/BC Volt. Harmonic 7", "117 B/BC Volt. Harmonic 9", "118 B/BC Volt. Harmonic 11", "119 B/BC Volt. Harmonic 13", _
                                                "120 B/BC Volt. Harmonic 15", "121 B/BC Volt. Harmonic 17", "122 B/BC Volt. Harmonic 19", "123 B/BC Volt. Harmonic 21", _
                                                "124 B/BC Volt. Harmonic 23", "125 B/BC Volt. Harmonic 25", "126 B/BC Volt. Harmonic 27", "127 B/BC Volt. Harmonic 29", _
                                                "128 B/BC Volt. Harmonic 31", "129 C/CA Volt. Harmonic 3", "130 C/CA Volt. Harmonic 5", "131 C/CA Volt. Harmonic 7", _
                                                "132 C/CA Volt. Harmonic 9", "133 C/CA Volt. Harmonic 11", "134 C/CA Volt. Harmonic 13", "135 C/CA Volt. Harmonic 15", _
                                                "136 C/CA Volt. Harmonic 17", "137 C/CA Volt. Harmonic 19", "138 C/CA Volt. Harmonic 21", "139 C/CA Volt. Harmonic 23", _
                                                "140 C/CA Volt. Harmonic 25", "141 C/CA Volt. Harmonic 27", "142 C/CA Volt. Harmonic 29", "143 C/CA Volt. Harmonic 31", _
                                                "144 A/AB Current. Harmonic 3", "145 A/AB Current. Harmonic 5", "146 A/AB Current. Harmonic 7", "147 A/AB Current. Harmonic 9", _
                                                "148 A/AB Current. Harmonic 11", "149 A/AB Current. Harmonic 13", "150 A/AB Current. Harmonic 15", "151 A/AB Current. Harmonic 17", _
                                                "152 A/AB Current. Harmonic 19", "153 A/AB Current. Harmonic 21", "154 A/AB Current. Harmonic 23", "155 A/AB Current. Harmonic 25", _
                                                "156 A/AB Current. Harmonic 27", "157 A/AB Current. Harmonic 29", "158 A/AB Current. Harmonic 31", "159 B/BC Current. Harmonic 3", _
                                                "160 B/BC Current. Harmonic 5", "161 B/BC Current. Harmonic 7", "162 B/BC Current. Harmonic 9", "163 B/BC Current. Harmonic 11", _
                                                "164 B/BC Current. Harmonic 13", "165 B/BC Current. Harmonic 15", "166 B/BC Current. Harmonic 17", "167 B/BC Current. Harmonic 19", _
                                                "168 B/BC Current. Harmonic 21", "169 B/BC Current. Harmonic 23", "170 B/BC Current. Harmonic 25", "171 B/BC Current. Harmonic 27", _
                                                "172 B/BC Current. Harmonic 29", "173 B/BC Current. Harmonic 31", "174 C/CA Current. Harmonic 3", "175 C/CA Current. Harmonic 5", _
                                                "176 C/CA Current. Harmonic 7", "177 C/CA Current. Harmonic 9", "178 C/CA Current. Harmonic 11", "179 C/CA Current. Harmonic 13", _
                                                "180 C/CA Current. Harmonic 15", "181 C/CA Current. Harmonic 17", "182 C/CA Current. Harmonic 19", "183 C/CA Current. Harmonic 21", _
                                                "184 C/CA Current. Harmonic 23", "185 C/CA Current. Harmonic 25", "186 C/CA Current. Harmonic 27", "187 C/CA Current. Harmonic 29", _
                                                "188 C/CA Current. Harmonic 31"}


    'Reserved
    Public Def_XY_HGM9420N_Str_RC() As Object = {"000 保留", "001 保留", "002 保留", "003 保留", _
                                                "004 保留", "005 输入口", "006 保留", "007 保留", _
                                                "008 保留", "009 发电UAB", "010 发电UBC", "011 发电UCA", _
                                                "012 发电UA", "013 发电UB", "014 发电UC", "015 发电UA相位", _
                                                "016 发电UB相位", "017 发电UC相位", "018 发电频率", "019 保留", _
                                                "020 保留", "021 保留", "022 A相电流", "023 B相电流", _
                                                "024 C相电流", "025 保留", "026 保留", "027 保留", _
                                                "028 保留", "029 保留", "030 交流输入方式", "031 保留", _
                                                "032 保留", "033 保留", "034 保留", "035 A相有功功率L", _
                                                "036 A相有功功率H", "037 B相有功功率L", "038 B相有功功率H", "039 C相有功功率L", _
                                                "040 C相有功功率H", "041 总有功功率L", "042 总有功功率H", "043 A相无功功率L", _
                                                "044 A相无功功率H", "045 B相无功功率L", "046 B相无功功率H", "047 C相无功功率L", _
                                                "048 C相无功功率H", "049 总无功功率L", "050 总无功功率H", "051 A相视在功率L", _
                                                "052 A相视在功率H", "053 B相视在功率L", "054 B相视在功率H", "055 C相视在功率L", _
                                                "056 C相视在功率H", "057 总视在功率L", "058 总视在功率H", "059 A相功率因数", _
                                                "060 B相功率因数", "061 C相功率因数", "062 平均功率因数", "063 A相电压谐波畸变率", _
                                                "064 B相电压谐波畸变率", "065 C相电压谐波畸变率", "066 A相电流谐波畸变率", "067 B相电流谐波畸变率", _
                                                "068 C相电流谐波畸变率", "069 累计有功电能L", "070 累计有功电能H", "071 累计无功电能L", _
                                                "072 累计无功电能H", "073 控制器型号", "074 控制器软件版本", "075 控制器硬件版本", _
                                                "076 发布年", "077 发布月", "078 发布日", "079 保留", _
                                                "080 保留", "081 保留", "082 保留", "083 保留", _
                                                "084 保留", "085 保留", "086 保留", "087 保留", _
                                                "088 保留", "089 保留", "090 保留", "091 保留", _
                                                "092 保留", "093 保留", "094 保留", "095 保留", _
                                                "096 保留", "097 保留", "098 保留", "099 保留", _
                                                "100 保留", "101 保留", "102 保留", "103 保留", _
                                                "104 保留", "105 保留", "106 保留", "107 保留", _
                                                "108 保留", "109 保留", "110 保留", "111 保留", _
                                                "112 保留", "113 保留", "114 保留", "115 保留", _
                                                "116 保留", "117 保留", "118 保留", "119 保留", _
                                                "120 保留", "121 保留", "122 保留", "123 保留", _
                                                "124 保留", "125 保留", "126 保留", "127 保留", _
                                                "128 保留", "129 保留", "130 保留", "131 保留", _
                                                "132 保留", "133 保留", "134 保留", "135 保留", _
                                                "136 保留", "137 保留", "138 保留", "139 保留", _
                                                "140 保留", "141 保留", "142 保留", "143 保留", _
                                                "144 保留", "145 保留", "146 保留", "147 保留", _
                                                "148 保留", "149 保留", "150 保留", "151 保留", _
                                                "152 保留", "153 保留", "154 保留", "155 保留", _
                                                "156 保留", "157 保留", "158 保留", "159 保留", _
                                                "160 保留", "161 保留", "162 保留", "163 保留", _
                                                "164 保留", "165 保留", "166 保留", "167 保留", _
                                                "168 保留", "169 保留", "170 保留", "171 保留", _
                                                "172 保留", "173 保留", "174 保留", "175 保留", _
                                                "176 保留", "177 保留", "178 保留", "179 保留"}

    ''' <summary>
    ''' English labels for the 180-entry table whose Chinese counterpart is Def_XY_HGM9420N_Str_RC
    ''' just above. Both cover indexes 0 to 179 and must stay parallel entry for entry. This layout
    ''' differs from the _C/_E one. Voltages and currents take one position each instead of an H/L
    ''' pair, and several positions that carry alarms or the output port there are reserved here. As
    ''' a result the same quantity sits at a lower index: A phase active power low is 035 here
    ''' against 044 in _C/_E. Positions 079 to 179 are all reserved, and there are no harmonic
    ''' entries.
    ''' </summary>
    Public Def_XY_HGM9420N_Str_RE() As Object = {"000 Reserved", "001 Reserved", "002 Reserved", "003 Reserved", _
                                                "004 Reserved", "005 input port", "006 Reserved", "007 Reserved", _
                                                "008 Reserved", "009 Gen UAB", "010 Gen UBC", "011 Gen UCA", _
                                                "012 Gen UA", "013 Gen UB", "014 Gen UC", "015 Gen UA Phase", _
                                                "016 Gen UB Phase", "017 Gen UC Phase", "018 Gen Frequency", "019 Reserved", _
                                                "020 Reserved", "021 Reserved", "022 IA", "023 IB", _
                                                "024 IC", "025 Reserved", "026 Reserved", "027 Reserved", _
                                                "028 Reserved", "029 Reserved", "030 AC Input Method", "031 Reserved", _
                                                "032 Reserved", "033 Reserved", "034 Reserved", "035 A Phase Active Power Low", _
                                                "036 A Phase Active Power High", "037 B Phase Active Power Low", "038 B Phase Active Power High", "039 C Phase Active Power Low", _
                                                "040 C Phase Active Power High", "041 Total Active Power Low", "042 Total Active Power High", "043 A Phase Reactive Power Low", _
                                                "044 A Phase Reactive Power High", "045 B Phase Reactive Power Low", "046 B Phase Reactive Power High", "047 C Phase Reactive Power Low", _
                                                "048 C Phase Reactive Power High", "049 Total Reactive  Power Low", "050 Total Reactive  Power High", "051 A Phase Apparent Power Low", _
                                                "052 A Phase Apparent Power High", "053 B Phase Apparent Power Low", "054 B Phase Apparent Power High", "055 C Phase Apparent Power Low", _
                                                "056 C Phase Apparent Power High", "057 Total Apparent Power Low", "058 Total Apparent Power High", "059 A Phase Power Factor", _
                                                "060 B Phase Power Factor", "061 C Phase Power Factor", "062 Average Power Factor", "063 A Phase Vol harmonic distort", _
                                                "064 B Phase Vol harmonic distort", "065 C Phase Vol harmonic distort", "066 A Phase Cur harmonic distort", "067 B Phase Cur harmonic distort", _
                                                "068 C Phase Cur harmonic distort", "069 Total Active Energy Low", "070 Total Active Energy High", "071 Total Reactive Energy Low", _
                                                "072 Total Reactive Energy High", "073 Controller Model", "074 Controller Software Version", "075 Controller Hardware Version", _
                                                "076 Controller Release Time(Year)", "077 Controller Release Time(Month)", "078 Controller Release Time(Day)", "079 Reserved", _
                                                "080 Reserved", "081 Reserved", "082 Reserved", "083 Reserved", _
                                                "084 Reserved", "085 Reserved", "086 Reserved", "087 Reserved", _
                                                "088 Reserved", "089 Reserved", "090 Reserved", "091 Reserved", _
                                                "092 Reserved", "093 Reserved", "094 Reserved", "095 Reserved", _
                                                "096 Reserved", "097 Reserved", "098 Reserved", "099 Reserved", _
                                                "100 Reserved", "101 Reserved", "102 Reserved", "103 Reserved", _
                                                "104 Reserved", "105 Reserved", "106 Reserved", "107 Reserved", _
                                                "108 Reserved", "109 Reserved", "110 Reserved", "111 Reserved", _
                                                "112 Reserved", "113 Reserved", "114 Reserved", "115 Reserved", _
                                                "116 Reserved", "117 Reserved", "118 Reserved", "119 Reserved", _
                                                "120 Reserved", "121 Reserved", "122 Reserved", "123 Reserved", _
                                                "124 Reserved", "125 Reserved", "126 Reserved", "127 Reserved", _
                                                "128 Reserved", "129 Reserved", "130 Reserved", "131 Reserved", _
                                                "132 Reserved", "133 Reserved", "134 Reserved", "135 Reserved", _
                                                "136 Reserved", "137 Reserved", "138 Reserved", "139 Reserved", _
                                                "140 Reserved", "141 Reserved", "142 Reserved", "143 Reserved", _
                                                "144 Reserved", "145 Reserved", "146 Reserved", "147 Reserved", _
                                                "148 Reserved", "149 Reserved", "150 Reserved", "151 Reserved", _
                                                "152 Reserved", "153 Reserved", "154 Reserved", "155 Reserved", _
                                                "156 Reserved", "157 Reserved", "158 Reserved", "159 Reserved", _
                                                "160 Reserved", "161 Reserved", "162 Reserved", "163 Reserved", _
                                                "164 Reserved", "165 Reserved", "166 Reserved", "167 Reserved", _
                                                "168 Reserved", "169 Reserved", "170 Reserved", "171 Reserved", _
                                                "172 Reserved", "173 Reserved", "174 Reserved", "175 Reserved", _
                                                "176 Reserved", "177 Reserved", "178 Reserved", "179 Reserved"}

End Module
