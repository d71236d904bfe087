/* Stand-in for uxtheme.dll (Windows), built as libuxtheme.so for Mono: there are no visual
   styles here, so SetWindowTheme leaves the window as it is and reports success (S_OK). */
int SetWindowTheme(void *hWnd, const unsigned short *subAppName, const unsigned short *subIdList)
{
    return 0;
}
