@echo off
chcp 65001 >nul
rem 搞机工具箱 无线连接助手：连接已开启网络调试(adb tcpip / 无线调试)的手机
title 搞机工具箱 - 无线连接
echo ==================== 无线连接 ====================
echo 手机与电脑须在同一局域网，且手机已开启网络调试。
echo 手机IP地址可在 设置-关于手机-状态信息 中查看。
echo.
set IP=
set PORT=
set /p IP=请输入手机IP地址: 
if "%IP%"=="" goto noip
set /p PORT=请输入端口(直接回车为5555): 
if "%PORT%"=="" set PORT=5555
echo.
echo 正在连接 %IP%:%PORT% ...
adb connect %IP%:%PORT%
echo.
adb devices
echo 连接成功后请重新打开搞机工具箱，在设备列表中选择 %IP%:%PORT%
pause
goto :eof

:noip
echo.
echo 未输入IP地址，已取消连接。
pause
