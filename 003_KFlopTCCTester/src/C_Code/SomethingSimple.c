// The simplest program for a board thread: it starts and ends at once.
void main()
{
}
