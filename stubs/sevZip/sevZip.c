/* Stand-in for sevZip32.dll (a native Windows zip library): only the three functions the
   updater calls (002_DRPUPDATE/src/DRP_Update.vb), on Debian's libzip. Mono finds it as
   libsevZip32.so next to DRPUPDATE.exe. The strings come from VB as writable buffers that
   Mono copies back, so they are copied here and never changed. Entries are extracted flat
   (subfolder 0), every file ("*.*"), overwriting. UnZipEx returns the number of files written,
   or -1 when the archive cannot be opened or a file cannot be written. */
#include <stdint.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <sys/stat.h>
#include <zip.h>

static char *unix_path(const char *s)
{
    char *p = strdup(s), *c;
    for (c = p; *c; c++)
        if (*c == '\\') *c = '/';
    return p;
}

static void make_dirs(char *path)
{
    char *c;
    for (c = path + 1; *c; c++)
        if (*c == '/') { *c = 0; mkdir(path, 0777); *c = '/'; }
    mkdir(path, 0777);
}

/* The library's licence key is not checked here and no key is accepted: always FALSE (the
   updater does not use the result). */
int32_t InitZip(char *key) { return 0; }

void SetLanguage(int64_t language) { }

int64_t UnZipEx(char *zipFile, char *destPath, char *fileSpec, int64_t subFolder,
                char *password, int64_t overwrite, int64_t status)
{
    char *zpath = unix_path(zipFile), *dest = unix_path(destPath);
    int err, count = 0, failed = 0;
    zip_int64_t i, n;
    zip_t *za = zip_open(zpath, ZIP_RDONLY, &err);
    if (!za) { free(zpath); free(dest); return -1; }
    make_dirs(dest);
    n = zip_get_num_entries(za, 0);
    for (i = 0; i < n; i++) {
        const char *name = zip_get_name(za, i, 0), *base = strrchr(name, '/');
        char buf[8192], *out;
        zip_file_t *zf;
        FILE *f;
        zip_int64_t len;
        base = base ? base + 1 : name;
        if (!*base || !(zf = zip_fopen_index(za, i, 0))) continue;
        out = malloc(strlen(dest) + strlen(base) + 2);
        sprintf(out, "%s/%s", dest, base);
        if ((f = fopen(out, "wb"))) {
            while ((len = zip_fread(zf, buf, sizeof buf)) > 0) fwrite(buf, 1, len, f);
            fclose(f);
            count++;
        } else failed = 1;
        zip_fclose(zf);
        free(out);
    }
    zip_close(za);
    free(zpath);
    free(dest);
    return failed ? -1 : count;
}
