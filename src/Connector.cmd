@echo off
rem 搞机工具箱 无线连接助手：连接已开启网络调试(adb tcpip / 无线调试)的手机
echo ==================== 无线连接 ====================
echo 手机与电脑须在同一局域网，且手机已开启网络调试。
echo 手机IP地址可在 设置-关于手机-状态信息 中查看。
echo.
set /p IP=请输入手机IP地址: 
set /p PORT=请输入端口(如5555): 
adb connect %IP%:%PORT%
adb devices
pause
