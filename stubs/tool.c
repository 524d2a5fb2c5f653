/* Stand-in for the four device tools (iTunnel, iConnect, Terminal, FileBrowser), which talk
   to an iPhone that is not here. Built once under each tool's name, so that its process
   bears that name. It appends the arguments it was started with, each in brackets, as one
   line to the log file beside it (iTunnel.exe.log for iTunnel.exe), then runs until it is
   ended. */
#include <stdio.h>
#include <string.h>
#include <unistd.h>

int main(int argc, char **argv)
{
    char log_name[4096];
    ssize_t n = readlink("/proc/self/exe", log_name, sizeof log_name - 5);
    if (n < 0) return 1;
    strcpy(log_name + n, ".log");
    FILE *log = fopen(log_name, "a");
    if (!log) return 1;
    for (int i = 1; i < argc; i++)
        fprintf(log, i > 1 ? " [%s]" : "[%s]", argv[i]);
    fputc('\n', log);
    fclose(log);
    for (;;) pause();
}
