/*
 * Stand-in for sevZip40.dll, the Windows zip library that src/modZIP40.vb declares and that
 * cannot be had here. Built as libsevZip40.so, which Mono loads for Lib "sevZip40.dll". It
 * exports only the entry points the program calls, under their Alias names, and does the zip
 * work through libzip. Its licence check (InitZip) refuses every key.
 *
 * Paths from the program may hold "\": they are read as "/". Entry names are shown to and taken
 * from the program with "\". Progress goes to the window handle hStatus, whose text is set to
 * the percent done through the Mono runtime that hosts this library; the same way it lets
 * window messages run (Application.DoEvents) and asks the overwrite question (MessageBox).
 * Zipping and deleting report libzip's progress while it writes the archive, which is where
 * the files are compressed; CancelZip stops that write and leaves the archive as it was.
 */
#define _GNU_SOURCE
#include <dirent.h>
#include <dlfcn.h>
#include <fnmatch.h>
#include <stdint.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <sys/stat.h>
#include <time.h>
#include <unistd.h>
#include <zip.h>

#define EXPORT __attribute__((visibility("default")))

static int g_language, g_rate = 6, g_hidden = 1, g_system = 1, g_encryption, g_cancel;
static char g_root[PATH_MAX], g_current[PATH_MAX];
static zip_t *g_open;

static const zip_uint16_t ENCRYPTIONS[] = {ZIP_EM_TRAD_PKWARE, ZIP_EM_AES_128, ZIP_EM_AES_192,
                                           ZIP_EM_AES_256};

/* ---------- the hosting Mono runtime ---------- */

static void *mono(const char *name) { return dlsym(RTLD_DEFAULT, name); }

static void *forms_class(const char *name) {
    void *(*image_loaded)(const char *) = mono("mono_image_loaded");
    void *(*class_from_name)(void *, const char *, const char *) = mono("mono_class_from_name");
    void *image = image_loaded ? image_loaded("System.Windows.Forms") : NULL;
    return image ? class_from_name(image, "System.Windows.Forms", name) : NULL;
}

static void *method(void *klass, const char *name, int params) {
    void *(*get_method)(void *, const char *, int) = mono("mono_class_get_method_from_name");
    return klass ? get_method(klass, name, params) : NULL;
}

/* Exceptions thrown by the called code are caught here, as a window procedure would. */
static void *invoke(void *m, void *obj, void **args) {
    void *(*runtime_invoke)(void *, void *, void **, void **) = mono("mono_runtime_invoke");
    void *exc = NULL;
    return m ? runtime_invoke(m, obj, args, &exc) : NULL;
}

static void *new_string(const char *text) {
    void *(*domain_get)(void) = mono("mono_domain_get");
    void *(*string_new)(void *, const char *) = mono("mono_string_new");
    return string_new(domain_get(), text);
}

/* Sets the text of window hStatus to the percent done, then lets pending messages run. */
static void report(int hStatus, int done, int total) {
    void *control = forms_class("Control");
    intptr_t handle = hStatus;
    void *args[1] = {&handle};
    char text[8];
    void *window;
    void *(*virtual_method)(void *, void *) = mono("mono_object_get_virtual_method");

    if (!hStatus || !control) return;
    window = invoke(method(control, "FromHandle", 1), NULL, args);
    if (!window) return;
    snprintf(text, sizeof text, "%d", total > 0 ? done * 100 / total : 100);
    args[0] = new_string(text);
    invoke(virtual_method(window, method(control, "set_Text", 1)), window, args);
    invoke(method(forms_class("Application"), "DoEvents", 0), NULL, NULL);
}

/* The overwrite question, Yes/No; without a hosting runtime the file is kept. */
static int ask_overwrite(const char *file) {
    void *(*desc_new)(const char *, int) = mono("mono_method_desc_new");
    void *(*desc_search)(void *, void *) = mono("mono_method_desc_search_in_class");
    void (*desc_free)(void *) = mono("mono_method_desc_free");
    void *(*unbox)(void *) = mono("mono_object_unbox");
    void *klass = forms_class("MessageBox"), *desc, *m, *result;
    int buttons = 4; /* MessageBoxButtons.YesNo */
    char text[PATH_MAX + 64];
    void *args[3];

    if (!klass) return 0;
    desc = desc_new("System.Windows.Forms.MessageBox:Show(string,string,System.Windows.Forms.MessageBoxButtons)", 1);
    m = desc_search(desc, klass);
    desc_free(desc);
    snprintf(text, sizeof text, g_language == 1 ? "Die Datei '%s' existiert bereits. Überschreiben?"
                                                : "The file '%s' already exists. Overwrite?", file);
    args[0] = new_string(text);
    args[1] = new_string("sevZIP40");
    args[2] = &buttons;
    result = invoke(m, NULL, args);
    return result && *(int *)unbox(result) == 6; /* DialogResult.Yes */
}

/* ---------- names and paths ---------- */

/* Copies a path of the program with "/" for "\" and without a trailing "/". */
static char *unix_path(char *dst, const char *src) {
    size_t n;
    snprintf(dst, PATH_MAX, "%s", src ? src : "");
    for (char *p = dst; *p; p++)
        if (*p == '\\') *p = '/';
    n = strlen(dst);
    while (n > 1 && dst[n - 1] == '/') dst[--n] = 0;
    return dst;
}

static char *windows_name(char *dst, const char *src) {
    snprintf(dst, PATH_MAX, "%s", src);
    for (char *p = dst; *p; p++)
        if (*p == '/') *p = '\\';
    return dst;
}

/* "*.*" matches every name; else wildcards, ignoring case. */
static int matches(const char *spec, const char *name) {
    return !spec || !*spec || !strcmp(spec, "*.*") || !fnmatch(spec, name, FNM_CASEFOLD | FNM_NOESCAPE);
}

/* The stored name: relative to the root folder, else the full path without its leading "/". */
static const char *entry_name(const char *path) {
    size_t n = strlen(g_root);
    if (n && !strncmp(path, g_root, n) && path[n] == '/') return path + n + 1;
    while (*path == '/') path++;
    return path;
}

static int is_folder(const char *path) {
    struct stat st;
    return !stat(path, &st) && S_ISDIR(st.st_mode);
}

static char *copy_out(char **out, const char *text) {
    free(*out);
    return *out = strdup(text);
}

/* ---------- settings ---------- */

EXPORT int InitZip(const char *key) { (void)key; return 0; }
EXPORT void SetLanguage(int language) { g_language = language; }
EXPORT void SetCompressionRate(int rate) { g_rate = rate < 0 ? 0 : rate > 9 ? 9 : rate; }
EXPORT void SaveFolderLocation(const char *root) {
    unix_path(g_root, root);
    if (!strcmp(g_root, "/")) g_root[0] = 0;
}
EXPORT int SetTempPath(const char *path) {
    char p[PATH_MAX];
    return is_folder(unix_path(p, path));
}
EXPORT void IncludeHiddenFiles(int include) { g_hidden = include; }
EXPORT void IncludeSystemFiles(int include) { g_system = include; }
/* This system keeps no archive attribute: every file has it, and resetting it changes nothing. */
EXPORT void IncludeOnlyArchivFiles(int only) { (void)only; }
EXPORT void ResetArchiveBit(int reset) { (void)reset; }
EXPORT void SetEncryption(int mode) { g_encryption = mode >= 0 && mode <= 3 ? mode : 0; }
EXPORT void CancelZip(void) { g_cancel = 1; }

/* ---------- zipping ---------- */

static zip_t *open_archive(const char *zip, int flags) {
    char p[PATH_MAX];
    return zip_open(unix_path(p, zip), flags, NULL);
}

/* Adds one file: 1 added, 0 kept, -1 failure. */
static int add_file(zip_t *za, const char *path, const char *password, int overwrite) {
    const char *name = entry_name(path);
    struct stat st;
    zip_source_t *source;
    zip_int64_t index;

    if (stat(path, &st) || !S_ISREG(st.st_mode) || access(path, R_OK)) return -1;
    if (zip_name_locate(za, name, 0) >= 0 && (overwrite == 3 || (overwrite == 0 && !ask_overwrite(name))))
        return 0;
    if (!(source = zip_source_file(za, path, 0, 0))) return -1;
    if ((index = zip_file_add(za, name, source, ZIP_FL_OVERWRITE | ZIP_FL_ENC_UTF_8)) < 0) {
        zip_source_free(source);
        return -1;
    }
    zip_set_file_compression(za, index, g_rate ? ZIP_CM_DEFLATE : ZIP_CM_STORE, g_rate);
    if (password && *password && zip_file_set_encryption(za, index, ENCRYPTIONS[g_encryption], password))
        return -1;
    return 1;
}

static void on_progress(zip_t *za, double done, void *hStatus) {
    (void)za;
    report((int)(intptr_t)hStatus, (int)(done * 100), 100);
}

static int on_cancel(zip_t *za, void *state) {
    (void)za, (void)state;
    return g_cancel;
}

/* Writes the archive, reporting libzip's progress to hStatus. Abbrechen stops the write and
   leaves the archive as it was, so nothing was added or removed: the result is then 0. */
static int close_archive(zip_t *za, int result, int hStatus) {
    if (result >= 0 && hStatus) {
        zip_register_progress_callback_with_state(za, 0.01, on_progress, NULL, (void *)(intptr_t)hStatus);
        zip_register_cancel_callback_with_state(za, on_cancel, NULL, NULL);
    }
    if (result >= 0 && !zip_close(za)) return result;
    zip_discard(za);
    return result < 0 ? result : g_cancel ? 0 : -1;
}

EXPORT int ZipAddFileEx(const char *zip, const char *file, const char *password, int overwrite, int hStatus) {
    char path[PATH_MAX];
    zip_t *za = open_archive(zip, ZIP_CREATE);

    g_cancel = 0;
    if (!za) return -1;
    report(hStatus, 0, 1);
    return close_archive(za, add_file(za, unix_path(path, file), password, overwrite), hStatus);
}

EXPORT int ZipFile(const char *zip, const char *file, const char *password, int overwrite, int hStatus) {
    return ZipAddFileEx(zip, file, password, overwrite, hStatus);
}

typedef struct {
    char **paths;
    int count;
} file_list;

static void collect(file_list *list, const char *folder, const char *spec, int subfolders) {
    DIR *dir = opendir(folder);
    struct dirent *de;
    struct stat st;
    char path[PATH_MAX];

    if (!dir) return;
    while ((de = readdir(dir))) {
        if (!strcmp(de->d_name, ".") || !strcmp(de->d_name, "..")) continue;
        if (de->d_name[0] == '.' && !g_hidden) continue;
        snprintf(path, sizeof path, "%s/%s", folder, de->d_name);
        if (lstat(path, &st)) continue;
        if (S_ISDIR(st.st_mode)) {
            if (subfolders) collect(list, path, spec, subfolders);
            continue;
        }
        if (!S_ISREG(st.st_mode) && (!g_system || stat(path, &st) || !S_ISREG(st.st_mode))) continue;
        if (!matches(spec, de->d_name)) continue;
        list->paths = realloc(list->paths, (list->count + 1) * sizeof(char *));
        list->paths[list->count++] = strdup(path);
    }
    closedir(dir);
}

EXPORT int ZipFolderEx(const char *zip, const char *folder, const char *spec, int subfolders,
                       const char *password, int overwrite, int hStatus) {
    char source[PATH_MAX];
    file_list list = {NULL, 0};
    zip_t *za;
    int result = 0, added;

    g_cancel = 0;
    if (!is_folder(unix_path(source, folder)) || !(za = open_archive(zip, ZIP_CREATE))) return -1;
    collect(&list, source, spec, subfolders == 1);
    report(hStatus, 0, list.count);
    for (int i = 0; i < list.count && result >= 0; i++) {
        added = add_file(za, list.paths[i], password, overwrite);
        result = added < 0 ? -1 : result + added;
    }
    for (int i = 0; i < list.count; i++) free(list.paths[i]);
    free(list.paths);
    return close_archive(za, result, hStatus);
}

EXPORT int ZipDeleteFile(const char *zip, const char *names, int hStatus) {
    char name[PATH_MAX];
    zip_t *za = open_archive(zip, 0);
    zip_int64_t count;
    int deleted = 0;

    g_cancel = 0;
    if (!za) return -1;
    report(hStatus, 0, 1);
    count = zip_get_num_entries(za, 0);
    for (zip_int64_t i = 0; i < count; i++)
        if (!strcasecmp(windows_name(name, zip_get_name(za, i, 0)), names) && !zip_delete(za, i)) deleted++;
    return close_archive(za, deleted, hStatus);
}

/* ---------- comments and tests ---------- */

EXPORT int SetComment(const char *zip, const char *comment) {
    zip_t *za = open_archive(zip, 0);
    if (!za) return -1;
    if (zip_set_archive_comment(za, comment, (zip_uint16_t)strlen(comment))) return close_archive(za, -1, 0);
    return close_archive(za, 0, 0);
}

EXPORT int GetComment(const char *zip, char **comment) {
    zip_t *za = open_archive(zip, ZIP_RDONLY);
    const char *text;
    int length;

    if (!za) return -1;
    text = zip_get_archive_comment(za, NULL, 0);
    length = (int)strlen(copy_out(comment, text ? text : ""));
    zip_discard(za);
    return length;
}

EXPORT int IsZipFile(const char *file) {
    zip_t *za = open_archive(file, ZIP_RDONLY | ZIP_CHECKCONS);
    if (za) zip_discard(za);
    return za != NULL;
}

EXPORT int IsPasswordProtected(const char *zip) {
    zip_t *za = open_archive(zip, ZIP_RDONLY);
    zip_stat_t st;
    int found = 0;

    if (!za) return 0;
    for (zip_int64_t i = 0; i < zip_get_num_entries(za, 0) && !found; i++)
        found = !zip_stat_index(za, i, 0, &st) && st.encryption_method != ZIP_EM_NONE;
    zip_discard(za);
    return found;
}

/* ---------- listing ---------- */

EXPORT void CloseZip(void) {
    if (g_open) zip_discard(g_open);
    g_open = NULL;
}

EXPORT int OpenZip(const char *zip) {
    CloseZip();
    g_open = open_archive(zip, ZIP_RDONLY | ZIP_CHECKCONS);
    return g_open ? (int)zip_get_num_entries(g_open, 0) : -1;
}

/* "name;dd.mm.yyyy;hh:mm:ss;size;compressed size;method;path;crc;encrypted;type" */
EXPORT int ReadZip(int index, char **record) {
    zip_stat_t st;
    char path[PATH_MAX], text[PATH_MAX + 128], type[2] = "";
    const char *name;
    struct tm tm;

    if (!g_open || index < 0 || zip_stat_index(g_open, index, 0, &st)) return 0;
    windows_name(path, st.name);
    if (!*path || path[strlen(path) - 1] == '\\') return 0;
    name = strrchr(path, '\\');
    if (name) *(char *)name++ = 0; else { name = st.name; path[0] = 0; }
    localtime_r(&st.mtime, &tm);
    for (int i = 0; i < 4; i++)
        if (st.encryption_method == ENCRYPTIONS[i]) type[0] = (char)('0' + i);
    snprintf(text, sizeof text, "%s;%02d.%02d.%04d;%02d:%02d:%02d;%llu;%llu;%d;%s;%08X;%d;%s", name,
             tm.tm_mday, tm.tm_mon + 1, tm.tm_year + 1900, tm.tm_hour, tm.tm_min, tm.tm_sec,
             (unsigned long long)st.size, (unsigned long long)st.comp_size, st.comp_method, path,
             (unsigned)st.crc, st.encryption_method != ZIP_EM_NONE, type);
    copy_out(record, text);
    return 1;
}

/* ---------- reading ---------- */

/* Reads entry index to its end, so that libzip checks its CRC, writing it to target if given. */
static int read_entry(zip_t *za, zip_int64_t index, const char *target) {
    zip_file_t *zf = zip_fopen_index(za, index, 0);
    FILE *out = NULL;
    char buffer[65536];
    zip_int64_t n = 0;

    if (!zf) return -1;
    if (target && !(out = fopen(target, "wb"))) {
        zip_fclose(zf);
        return -1;
    }
    while ((n = zip_fread(zf, buffer, sizeof buffer)) > 0)
        if (out) fwrite(buffer, 1, (size_t)n, out);
    zip_fclose(zf);
    if (out && fclose(out)) n = -1;
    if (n < 0 && target) unlink(target);
    return n < 0 ? -1 : 0;
}

static int is_file_entry(zip_t *za, zip_int64_t index) {
    const char *name = zip_get_name(za, index, 0);
    return name && *name && name[strlen(name) - 1] != '/';
}

EXPORT int CheckZipFileEx(const char *zip, const char *password, int hStatus) {
    zip_t *za = open_archive(zip, ZIP_RDONLY | ZIP_CHECKCONS);
    zip_int64_t count;
    int intact = 0;

    g_cancel = 0;
    if (!za) return -1;
    if (password && *password) zip_set_default_password(za, password);
    count = zip_get_num_entries(za, 0);
    report(hStatus, 0, (int)count);
    for (zip_int64_t i = 0; i < count && intact >= 0 && !g_cancel; i++) {
        if (is_file_entry(za, i)) intact = read_entry(za, i, NULL) ? -1 : intact + 1;
        report(hStatus, (int)i + 1, (int)count);
    }
    zip_discard(za);
    return intact;
}

static void make_folders(char *path) {
    for (char *p = strchr(path + 1, '/'); p; p = strchr(p + 1, '/')) {
        *p = 0;
        mkdir(path, 0777);
        *p = '/';
    }
}

EXPORT int UnZipEx(const char *zip, const char *dest, const char *spec, int subfolders,
                   const char *password, int overwrite, int hStatus) {
    zip_t *za = open_archive(zip, ZIP_RDONLY);
    char folder[PATH_MAX], name[PATH_MAX], target[PATH_MAX * 2];
    const char *base;
    zip_int64_t count;
    int total = 0, done = 0, written = 0;

    g_cancel = 0;
    g_current[0] = 0;
    if (!za) return -1;
    if (password && *password) zip_set_default_password(za, password);
    unix_path(folder, dest);
    count = zip_get_num_entries(za, 0);
    for (zip_int64_t i = 0; i < count; i++) {
        windows_name(name, zip_get_name(za, i, 0));
        base = strrchr(name, '\\') ? strrchr(name, '\\') + 1 : name;
        total += is_file_entry(za, i) && (matches(spec, name) || matches(spec, base));
    }
    report(hStatus, 0, total);
    for (zip_int64_t i = 0; i < count && written >= 0 && !g_cancel; i++) {
        windows_name(name, zip_get_name(za, i, 0));
        base = strrchr(name, '\\') ? strrchr(name, '\\') + 1 : name;
        if (!is_file_entry(za, i) || !(matches(spec, name) || matches(spec, base))) continue;
        snprintf(g_current, sizeof g_current, "%s", name);
        snprintf(target, sizeof target, "%s/%s", folder, subfolders == 1 ? zip_get_name(za, i, 0) : base);
        make_folders(target);
        if (access(target, F_OK) || overwrite == 2 ||
            (overwrite == 0 ? ask_overwrite(target) : overwrite != 3))
            written = read_entry(za, i, target) ? -1 : written + 1;
        report(hStatus, ++done, total);
    }
    zip_discard(za);
    return written;
}

EXPORT void UnZipGetCurrentFile(char **file) { copy_out(file, g_current); }
